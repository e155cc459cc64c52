' Stand-in for the DevComponents DotNetBar WinForms library: not the vendor's code.
' Only what the screens in src/ use, each built on the matching System.Windows.Forms control.
' Style, colour-scheme and border members are plain holders with no effect.

Namespace DevComponents.DotNetBar
    Public Enum eBorderType
        SingleLine
    End Enum

    Public Enum eButtonColor
        BlueWithBackground
        Office2007WithBackground
        OrangeWithBackground
    End Enum

    Public Enum eCheckBoxStyle
        CheckBox
        RadioButton
    End Enum

    Public Enum eColorSchemePart
        BarBackground
        BarBackground2
        BarDockedBorder
        PanelBackground
        PanelBackground2
        PanelBorder
        PanelText
    End Enum

    Public Enum eCornerType
        Square
        Rounded
    End Enum

    Public Enum eDotNetBarStyle
        Office2007
        StyleManagerControlled
    End Enum

    Public Enum eShortcut
        AltDown
    End Enum

    Public Enum eStyleBorderType
        Solid
    End Enum

    Public Class ElementStyle
        Public Property [Class] As String
        Public Property CornerType As eCornerType
        Public Property BackColorSchemePart As eColorSchemePart
        Public Property BackColor2SchemePart As eColorSchemePart
        Public Property BackColorGradientAngle As Integer
        Public Property BorderTop As eStyleBorderType
        Public Property BorderTopColorSchemePart As eColorSchemePart
        Public Property BorderTopWidth As Integer
    End Class

    Public Class ItemStyleColor
        Public Property Color As Color
        Public Property ColorSchemePart As eColorSchemePart
    End Class

    Public Class ItemStyle
        Public Property Alignment As StringAlignment
        Public ReadOnly Property BackColor1 As New ItemStyleColor
        Public ReadOnly Property BackColor2 As New ItemStyleColor
        Public Property Border As eBorderType
        Public ReadOnly Property BorderColor As New ItemStyleColor
        Public ReadOnly Property ForeColor As New ItemStyleColor
        Public Property GradientAngle As Integer
    End Class

    Public Class ButtonX
        Inherits Button

        Public Property ColorTable As eButtonColor
        Public Property Style As eDotNetBarStyle
    End Class

    Public Class PanelEx
        Inherits Panel

        Public Property CanvasColor As Color
        Public Property ColorSchemeStyle As eDotNetBarStyle
        Public Property DisabledBackColor As Color
        Public ReadOnly Property Style As New ItemStyle
    End Class

    Public Class LabelX
        Inherits Label

        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property TextAlignment As StringAlignment
    End Class
End Namespace

Namespace DevComponents.DotNetBar.Controls
    ''' <summary>A check box; in RadioButton style, checking it unchecks its RadioButton-style siblings.</summary>
    Public Class CheckBoxX
        Inherits CheckBox

        Private _checkStyle As eCheckBoxStyle

        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property CheckValue As Object
        Public Property Style As eDotNetBarStyle

        Public Property CheckBoxStyle As eCheckBoxStyle
            Get
                Return _checkStyle
            End Get
            Set(value As eCheckBoxStyle)
                _checkStyle = value
                AutoCheck = value <> eCheckBoxStyle.RadioButton
            End Set
        End Property

        Protected Overrides Sub OnClick(e As EventArgs)
            MyBase.OnClick(e)
            If _checkStyle = eCheckBoxStyle.RadioButton Then Checked = True
        End Sub

        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            If Checked AndAlso _checkStyle = eCheckBoxStyle.RadioButton AndAlso Parent IsNot Nothing Then
                For Each other In Parent.Controls.OfType(Of CheckBoxX)()
                    If other IsNot Me AndAlso other.CheckBoxStyle = eCheckBoxStyle.RadioButton Then other.Checked = False
                Next
            End If
            MyBase.OnCheckedChanged(e)
        End Sub
    End Class

    Public Class InputButtonSettings
        Public Property Symbol As String
        Public Property Visible As Boolean
    End Class

    Public Class TextBoxX
        Inherits TextBox

        Public ReadOnly Property Border As New ElementStyle
        ''' <summary>
        ''' ButtonCustom and ButtonCustom2 only hold settings here, so no button appears in the box.
        ''' In DotNetBar, a visible custom button is drawn inside the text box.
        ''' </summary>
        Public ReadOnly Property ButtonCustom As New InputButtonSettings
        Public ReadOnly Property ButtonCustom2 As New InputButtonSettings
        Public Property PreventEnterBeep As Boolean

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If PreventEnterBeep AndAlso e.KeyChar = ControlChars.Cr Then e.Handled = True
        End Sub
    End Class

    ''' <summary>A bar that shows Value (0 to 100) as a filled part and, with TextVisible, its Text.</summary>
    Public Class ProgressBarX
        Inherits Control

        Private _value As Integer
        Private _textVisible As Boolean

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

        Public ReadOnly Property BackgroundStyle As New ElementStyle

        Public Property Value As Integer
            Get
                Return _value
            End Get
            Set(v As Integer)
                ' The range is fixed at 0 to 100 here, and values outside it are clamped.
                ' DotNetBar's ProgressBarX takes its range from Minimum and Maximum.
                _value = Math.Max(0, Math.Min(100, v))
                Invalidate()
            End Set
        End Property

        Public Property TextVisible As Boolean
            Get
                Return _textVisible
            End Get
            Set(v As Boolean)
                _textVisible = v
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            MyBase.OnTextChanged(e)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics
            Dim r = ClientRectangle
            g.Clear(SystemColors.Window)
            Using fill As New SolidBrush(Color.FromArgb(120, 180, 240))
                g.FillRectangle(fill, 0, 0, CInt(r.Width * _value / 100), r.Height)
            End Using
            g.DrawRectangle(SystemPens.ControlDark, 0, 0, r.Width - 1, r.Height - 1)
            If _textVisible AndAlso Text <> "" Then
                Using sf As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                    g.DrawString(Text, Font, SystemBrushes.ControlText, r, sf)
                End Using
            End If
        End Sub
    End Class

    ''' <summary>A combo box of ComboItems; Text gives the selected item's Text.</summary>
    Public Class ComboBoxEx
        Inherits ComboBox

        Public Property Style As eDotNetBarStyle

        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            e.DrawBackground()
            If e.Index >= 0 Then
                Using b As New SolidBrush(e.ForeColor)
                    e.Graphics.DrawString(GetItemText(Items(e.Index)), e.Font, b, e.Bounds)
                End Using
            End If
            e.DrawFocusRectangle()
            MyBase.OnDrawItem(e)
        End Sub
    End Class
End Namespace

Namespace DevComponents.Editors
    Public Enum eHorizontalAlignment
        Center
    End Enum

    Public Class ComboItem
        Public Property Text As String

        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class
End Namespace

Namespace DevComponents.Editors.DateTimeAdv
    Public Class ButtonSettings
        Public Property Shortcut As DevComponents.DotNetBar.eShortcut
        Public Property Visible As Boolean
    End Class

    Public Class MonthCalendarSettings
        Public ReadOnly Property BackgroundStyle As New DevComponents.DotNetBar.ElementStyle
        Public Property CalendarDimensions As Size
        Public Property ClearButtonVisible As Boolean
        Public ReadOnly Property CommandsBackgroundStyle As New DevComponents.DotNetBar.ElementStyle
        Public Property DisplayMonth As Date
        Public ReadOnly Property NavigationBackgroundStyle As New DevComponents.DotNetBar.ElementStyle
        Public Property TodayButtonVisible As Boolean
    End Class

    Public Class DateTimeInput
        Inherits DateTimePicker
        Implements System.ComponentModel.ISupportInitialize

        Public Sub New()
            Format = DateTimePickerFormat.Short
        End Sub

        ''' <summary>
        ''' AllowEmptyState is only stored here: the picker always holds a date. In DotNetBar's
        ''' DateTimeInput, this setting lets the input be left empty.
        ''' </summary>
        Public Property AllowEmptyState As Boolean
        Public ReadOnly Property BackgroundStyle As New DevComponents.DotNetBar.ElementStyle
        ''' <summary>
        ''' ButtonDropDown.Visible has no effect here; the DateTimePicker's own drop-down button
        ''' always shows. In DotNetBar, this setting hides or shows that button.
        ''' </summary>
        Public ReadOnly Property ButtonDropDown As New ButtonSettings
        Public Property InputHorizontalAlignment As DevComponents.Editors.eHorizontalAlignment
        ''' <summary>
        ''' Setting IsPopupCalendarOpen neither opens nor closes the calendar here. In DotNetBar,
        ''' setting it does.
        ''' </summary>
        Public Property IsPopupCalendarOpen As Boolean
        Public ReadOnly Property MonthCalendar As New MonthCalendarSettings
        Public Property Style As DevComponents.DotNetBar.eDotNetBarStyle

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
