''' <summary>
''' Contract for forms that can be reset by clearing three separate groups of their content.
''' </summary>
Public Interface IMain
    Sub Clear_IB()
    Sub Clear_Sub()
    Sub Clear_Data()
End Interface
