' Stand-in for the DevExpress WinForms library (XtraEditors, Utils.Layout): not the vendor's code.
' Only what the screens in src/ use, each built on the matching System.Windows.Forms control.
' Appearance and look-and-feel members are plain holders with no effect.

Namespace DevExpress.Utils
    Public Class AppearanceOptions
        Public Property UseFont As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseBackColor As Boolean
    End Class

    Public Class AppearanceObject
        Public Property Font As Font
        Public Property ForeColor As Color
        Public Property BackColor As Color
        Public ReadOnly Property Options As New AppearanceOptions
    End Class
End Namespace

Namespace DevExpress.LookAndFeel
    Public Class UserLookAndFeel
        Public Property SkinName As String
        Public Property UseDefaultLookAndFeel As Boolean = True
    End Class
End Namespace

Namespace DevExpress.Utils.Layout
    Public Enum StackPanelLayoutDirection
        LeftToRight
        TopDown
        RightToLeft
    End Enum

    ''' <summary>Lays its children out one after another in LayoutDirection.</summary>
    Public Class StackPanel
        Inherits FlowLayoutPanel
        Implements System.ComponentModel.ISupportInitialize

        Private _direction As StackPanelLayoutDirection

        Public Sub New()
            WrapContents = False
        End Sub

        Public Property LayoutDirection As StackPanelLayoutDirection
            Get
                Return _direction
            End Get
            Set(value As StackPanelLayoutDirection)
                _direction = value
                FlowDirection = If(value = StackPanelLayoutDirection.TopDown, FlowDirection.TopDown,
                                If(value = StackPanelLayoutDirection.RightToLeft, FlowDirection.RightToLeft, FlowDirection.LeftToRight))
            End Set
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Controls
    Public Enum ButtonPredefines
        Combo
    End Enum

    Public Enum CheckBoxStyle
        [Default]
    End Enum

    Public Enum TextEditStyles
        Standard
        HideTextEditor
    End Enum

    Public Class EditorButton
        Public Sub New(kind As ButtonPredefines)
            Me.Kind = kind
        End Sub

        Public Property Kind As ButtonPredefines
    End Class

    Public Class EditorButtonCollection
        Inherits System.Collections.ObjectModel.Collection(Of EditorButton)

        Public Sub AddRange(buttons As EditorButton())
            For Each b In buttons
                Add(b)
            Next
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraEditors
    Public Enum LabelAutoSizeMode
        None
    End Enum

    ''' <summary>Editor settings; BeginInit/EndInit are there for the designers.</summary>
    Public Class RepositoryItem
        Implements System.ComponentModel.ISupportInitialize

        Public ReadOnly Property Appearance As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property LookAndFeel As New DevExpress.LookAndFeel.UserLookAndFeel

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class XtraUserControl
        Inherits UserControl

        Public ReadOnly Property Appearance As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property LookAndFeel As New DevExpress.LookAndFeel.UserLookAndFeel
    End Class

    Public Class LabelControl
        Inherits Label

        Public ReadOnly Property Appearance As New DevExpress.Utils.AppearanceObject
        Public Property AutoSizeMode As LabelAutoSizeMode
    End Class

    Public Class PanelControl
        Inherits Panel
        Implements System.ComponentModel.ISupportInitialize

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class SimpleButtonImageOptions
        Private ReadOnly _owner As SimpleButton

        Friend Sub New(owner As SimpleButton)
            _owner = owner
        End Sub

        Public Property Image As Image
            Get
                Return _owner.Image
            End Get
            Set(value As Image)
                _owner.Image = value
                _owner.ImageAlign = ContentAlignment.MiddleLeft
            End Set
        End Property
    End Class

    Public Class SimpleButton
        Inherits Button

        Public Sub New()
            ImageOptions = New SimpleButtonImageOptions(Me)
        End Sub

        Public ReadOnly Property Appearance As New DevExpress.Utils.AppearanceObject
        Public ReadOnly Property ImageOptions As SimpleButtonImageOptions
    End Class

    Public Class TextEditProperties
        Inherits RepositoryItem

        ''' <summary>
        ''' MaxLength is only stored here and never passed to the TextBox, so the length of the
        ''' input is not limited. In DevExpress, it caps the text the user can enter.
        ''' </summary>
        Public Property MaxLength As Integer
    End Class

    Public Class TextEdit
        Inherits TextBox

        Public ReadOnly Property Properties As New TextEditProperties
    End Class

    Public Class CheckBoxOptions
        Public Property Style As DevExpress.XtraEditors.Controls.CheckBoxStyle
    End Class

    Public Class CheckEditProperties
        Inherits RepositoryItem

        Private ReadOnly _owner As CheckEdit
        Private _radioGroupIndex As Integer = -1

        Friend Sub New(owner As CheckEdit)
            _owner = owner
        End Sub

        Public ReadOnly Property CheckBoxOptions As New CheckBoxOptions

        Public Property Caption As String
            Get
                Return _owner.Text
            End Get
            Set(value As String)
                _owner.Text = value
            End Set
        End Property

        ''' <summary>Boxes of one parent with the same index (0 or more) act as one radio group.</summary>
        Public Property RadioGroupIndex As Integer
            Get
                Return _radioGroupIndex
            End Get
            Set(value As Integer)
                _radioGroupIndex = value
                _owner.AutoCheck = value < 0
            End Set
        End Property
    End Class

    Public Class CheckEdit
        Inherits CheckBox

        Public Sub New()
            Properties = New CheckEditProperties(Me)
        End Sub

        Public ReadOnly Property Properties As CheckEditProperties

        Public Property EditValue As Object
            Get
                Return Checked
            End Get
            Set(value As Object)
                Checked = value IsNot Nothing AndAlso value IsNot DBNull.Value AndAlso CBool(value)
            End Set
        End Property

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            ' A radio-group box is not unticked by clicking it; AutoCheck is off for it.
            If Properties.RadioGroupIndex >= 0 Then Checked = True
        End Sub

        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            If Checked AndAlso Properties.RadioGroupIndex >= 0 AndAlso Parent IsNot Nothing Then
                For Each other In Parent.Controls.OfType(Of CheckEdit)()
                    If other IsNot Me AndAlso other.Properties.RadioGroupIndex = Properties.RadioGroupIndex Then other.Checked = False
                Next
            End If
            MyBase.OnCheckedChanged(e)
        End Sub
    End Class

    Public Class DateEditProperties
        Inherits RepositoryItem

        Private ReadOnly _owner As DateEdit
        Private _readOnly As Boolean

        Friend Sub New(owner As DateEdit)
            _owner = owner
        End Sub

        Public ReadOnly Property Buttons As New DevExpress.XtraEditors.Controls.EditorButtonCollection
        Public ReadOnly Property CalendarTimeProperties As New CalendarTimeProperties
        Public ReadOnly Property MaskSettings As New MaskSettings

        Public Property [ReadOnly] As Boolean
            Get
                Return _readOnly
            End Get
            Set(value As Boolean)
                _readOnly = value
                ' ReadOnly here disables the whole picker, which greys it out and makes it
                ' unfocusable. A read-only DevExpress DateEdit stays enabled and only blocks
                ' edits.
                _owner.Enabled = Not value
            End Set
        End Property
    End Class

    Public Class CalendarTimeProperties
        Inherits RepositoryItem

        Public ReadOnly Property Buttons As New DevExpress.XtraEditors.Controls.EditorButtonCollection
    End Class

    Public Class MaskSettings
        Private ReadOnly _values As New Dictionary(Of String, Object)

        Public Sub [Set](name As String, value As Object)
            ' The mask values are kept in the dictionary and never read, so no input mask is
            ' applied. In DevExpress, MaskSettings.Set configures the editor's mask.
            _values(name) = value
        End Sub
    End Class

    ''' <summary>A date picker whose EditValue is the Date it shows; ReadOnly disables it.</summary>
    Public Class DateEdit
        Inherits DateTimePicker

        Public Sub New()
            Properties = New DateEditProperties(Me)
            Format = DateTimePickerFormat.Short
        End Sub

        Public ReadOnly Property Properties As DateEditProperties

        Public Property EditValue As Object
            Get
                Return Value
            End Get
            Set(v As Object)
                ' Nothing or DBNull leaves the previous date in place here. A DevExpress DateEdit
                ' given a null EditValue shows an empty editor instead.
                If v IsNot Nothing AndAlso v IsNot DBNull.Value Then Value = CDate(v)
            End Set
        End Property

        Public Property [ReadOnly] As Boolean
            Get
                Return Properties.ReadOnly
            End Get
            Set(value As Boolean)
                Properties.ReadOnly = value
            End Set
        End Property
    End Class

    Public Class ComboBoxProperties
        Inherits RepositoryItem

        Private ReadOnly _owner As ComboBoxEdit
        Private _style As DevExpress.XtraEditors.Controls.TextEditStyles

        Friend Sub New(owner As ComboBoxEdit)
            _owner = owner
        End Sub

        Public ReadOnly Property AppearanceFocused As New DevExpress.Utils.AppearanceObject
        Public Property AutoHeight As Boolean = True
        Public ReadOnly Property Buttons As New DevExpress.XtraEditors.Controls.EditorButtonCollection

        Public ReadOnly Property Items As ComboBox.ObjectCollection
            Get
                Return _owner.Items
            End Get
        End Property

        ''' <summary>HideTextEditor makes the box a pick-only list.</summary>
        Public Property TextEditStyle As DevExpress.XtraEditors.Controls.TextEditStyles
            Get
                Return _style
            End Get
            Set(value As DevExpress.XtraEditors.Controls.TextEditStyles)
                _style = value
                _owner.DropDownStyle = If(value = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor,
                                          ComboBoxStyle.DropDownList, ComboBoxStyle.DropDown)
            End Set
        End Property
    End Class

    ''' <summary>A combo box; setting EditValue selects the matching item.</summary>
    Public Class ComboBoxEdit
        Inherits ComboBox

        Public Sub New()
            Properties = New ComboBoxProperties(Me)
        End Sub

        Public ReadOnly Property Properties As ComboBoxProperties

        Public Property EditValue As Object
            Get
                Return If(SelectedItem, CObj(Text))
            End Get
            Set(value As Object)
                Dim i = Items.IndexOf(value)
                If i >= 0 Then
                    SelectedIndex = i
                ElseIf DropDownStyle <> ComboBoxStyle.DropDownList Then
                    Text = If(value Is Nothing, "", value.ToString())
                End If
            End Set
        End Property
    End Class
End Namespace
