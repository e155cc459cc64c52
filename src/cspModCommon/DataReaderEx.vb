Namespace Global.ConvenientLib.Common.Sqls

    Public Module DataReaderEx
        ''' <summary>
        ''' Copies the reader's current row into obj: each column fills the property that
        ''' cspModCommon.DapperMapper maps it to, converted to the property's type. NULL columns and
        ''' columns without a property are skipped.
        ''' </summary>
        Public Sub SetProperties(Of T)(obj As T, reader As IDataReader)
            For i = 0 To reader.FieldCount - 1
                Dim prop = cspModCommon.DapperMapper.FindProperty(GetType(T), reader.GetName(i))
                If prop Is Nothing OrElse reader.IsDBNull(i) Then Continue For
                prop.SetValue(obj, Convert.ChangeType(reader.GetValue(i), prop.PropertyType))
            Next
        End Sub
    End Module
End Namespace
