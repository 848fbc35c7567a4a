' Stand-in for DevExpress v14.2 (DevExpress.XtraEditors and .Controls, .Repository, .Mask), written
' from the callers and public documentation (not DevExpress sources). Editors are plain WinForms
' controls: TextEdit is a TextBox whose EditValue follows its mask.
Imports System.Globalization
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors
    Public Class XtraForm
        Inherits Form
        Public ReadOnly Property Appearance As New AppearanceObject
    End Class

    Public Class PanelControl
        Inherits Panel
        Implements ISupportInitialize

        Public Sub New()
            BorderStyle = Windows.Forms.BorderStyle.FixedSingle
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class LabelControl
        Inherits Label
        Public ReadOnly Property Appearance As New AppearanceObject

        Public Sub New()
            AutoSize = True
            AddHandler Appearance.Changed, Sub() Appearance.ApplyTo(Me)
        End Sub
    End Class

    ''' <summary>
    ''' Text box editor. EditValue is what was assigned; typing sets it from the text: a Decimal under a
    ''' Numeric mask, a Date (or Nothing) in a DateEdit, else the String. Setting EditValue shows it
    ''' formatted by the mask.
    ''' </summary>
    Public Class TextEdit
        Inherits TextBox
        Private _value As Object
        Private _busy As Boolean
        Private ReadOnly _props As RepositoryItemTextEdit
        Public Event EditValueChanged As EventHandler

        Public Sub New()
            _props = CreateProperties()
            _props.Owner = Me
        End Sub

        Protected Overridable Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemTextEdit
        End Function

        Public ReadOnly Property Properties As RepositoryItemTextEdit
            Get
                Return _props
            End Get
        End Property

        Public Property EditValue As Object
            Get
                Return _value
            End Get
            Set(value As Object)
                SetValue(value, FormatValue(value))
            End Set
        End Property

        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                If _props Is Nothing Then
                    MyBase.Text = value
                Else
                    Dim v = ParseText(value)
                    SetValue(v, If(value = "", "", FormatValue(v)))
                End If
            End Set
        End Property

        Private ReadOnly Property IsNumeric As Boolean
            Get
                Return _props.Mask.MaskType = Mask.MaskType.Numeric
            End Get
        End Property

        Protected Overridable Function FormatValue(v As Object) As String
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            If IsNumeric AndAlso TypeOf v Is IFormattable Then Return DirectCast(v, IFormattable).ToString(_props.Mask.EditMask, CultureInfo.CurrentCulture)
            Return Convert.ToString(v, CultureInfo.CurrentCulture)
        End Function

        Protected Overridable Function ParseText(s As String) As Object
            If Not IsNumeric Then Return s
            Dim d As Decimal
            Decimal.TryParse(s, NumberStyles.Number, CultureInfo.CurrentCulture, d)
            Return d
        End Function

        Private Sub SetValue(v As Object, shown As String)
            Dim changed = Not Equals(_value, v)
            _value = v
            _busy = True
            MyBase.Text = shown
            _busy = False
            If changed Then RaiseEvent EditValueChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnTextChanged(e As EventArgs)
            If Not _busy AndAlso _props IsNot Nothing Then
                Dim v = ParseText(MyBase.Text)
                Dim changed = Not Equals(_value, v)
                _value = v
                If changed Then RaiseEvent EditValueChanged(Me, EventArgs.Empty)
            End If
            MyBase.OnTextChanged(e)
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            ' The program's numeric masks are all "n0": digits, group separators and a sign only.
            If IsNumeric AndAlso Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) AndAlso (CultureInfo.CurrentCulture.NumberFormat.NumberGroupSeparator & "-").IndexOf(e.KeyChar) < 0 Then e.Handled = True
            MyBase.OnKeyPress(e)
        End Sub

        ''' <summary>On leaving, typed text is shown again in the mask's display format.</summary>
        Protected Overrides Sub OnLeave(e As EventArgs)
            If _props.Mask.UseMaskAsDisplayFormat AndAlso MyBase.Text <> "" Then
                Dim shown = FormatValue(_value)
                If shown <> MyBase.Text Then SetValue(_value, shown)
            End If
            MyBase.OnLeave(e)
        End Sub
    End Class

    ''' <summary>Date editor: EditValue is a Date or Nothing; Text uses Mask.EditMask (e.g. dd/MM/yyyy).</summary>
    Public Class DateEdit
        Inherits TextEdit

        Protected Overrides Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemDateEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemDateEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemDateEdit)
            End Get
        End Property

        Private ReadOnly Property DateMask As String
            Get
                ' Without an EditMask this stub falls back to a fixed dd/MM/yyyy, and it formats
                ' and parses with the invariant culture. DevExpress's DateEdit defaults to the
                ' current culture's short date pattern.
                Return If(String.IsNullOrEmpty(Properties.Mask.EditMask), "dd/MM/yyyy", Properties.Mask.EditMask)
            End Get
        End Property

        Public Shadows Property EditValue As Object
            Get
                Return MyBase.EditValue
            End Get
            Set(value As Object)
                MyBase.EditValue = If(IsDBNull(value), Nothing, value)
            End Set
        End Property

        Protected Overrides Function FormatValue(v As Object) As String
            If TypeOf v Is Date Then Return CDate(v).ToString(DateMask, CultureInfo.InvariantCulture)
            Return MyBase.FormatValue(v)
        End Function

        Protected Overrides Function ParseText(s As String) As Object
            Dim d As Date
            If Date.TryParseExact(s, DateMask, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
            Return Nothing
        End Function
    End Class

    ''' <summary>Text box with one button on its right that raises ButtonClick.</summary>
    Public Class ButtonEdit
        Inherits TextEdit
        Public Event ButtonClick As ButtonPressedEventHandler

        Public Sub New()
            ' This stub always creates exactly one button, and ButtonClick passes the first entry
            ' of Properties.Buttons. DevExpress draws one button for each EditorButton in that
            ' list and reports the one that was clicked.
            Dim b As New Button With {.Text = "...", .Cursor = Cursors.Default, .BackColor = SystemColors.Control}
            AddHandler Resize, Sub() b.SetBounds(ClientSize.Width - 24, 0, 24, ClientSize.Height)
            AddHandler b.Click, Sub() RaiseEvent ButtonClick(Me, New ButtonPressedEventArgs(If(Properties.Buttons.Count > 0, Properties.Buttons(0), Nothing)))
            Controls.Add(b)
        End Sub

        Protected Overrides Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemButtonEdit
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemButtonEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemButtonEdit)
            End Get
        End Property
    End Class

    ''' <summary>Pick list. Text is the selected item's text ("" when none); setting Text selects the matching item.</summary>
    Public Class ComboBoxEdit
        Inherits ComboBox
        Public ReadOnly Property Properties As RepositoryItemComboBox

        Public Sub New()
            Properties = New RepositoryItemComboBox With {.Owner = Me}
        End Sub

        Public Overrides Property Text As String
            Get
                If DropDownStyle <> ComboBoxStyle.DropDownList Then Return MyBase.Text
                Return If(SelectedIndex < 0, "", Items(SelectedIndex).ToString())
            End Get
            Set(value As String)
                If DropDownStyle = ComboBoxStyle.DropDownList Then SelectedIndex = FindStringExact(value) Else MyBase.Text = value
            End Set
        End Property
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Mask
    Public Enum MaskType
        None
        DateTime
        Numeric
    End Enum

    Public Class MaskProperties
        Public Property EditMask As String = ""
        Public Property MaskType As MaskType
        Public Property UseMaskAsDisplayFormat As Boolean
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Controls
    Public Enum ButtonPredefines
        Ellipsis
        Combo
    End Enum

    Public Enum BorderStyles
        [Default]
        Office2003
    End Enum

    Public Enum TextEditStyles
        Standard
        DisableTextEditor
        HideTextEditor
    End Enum

    Public Class EditorButton
        Public ReadOnly Property Kind As ButtonPredefines

        Public Sub New()
            Me.New(ButtonPredefines.Ellipsis)
        End Sub
        Public Sub New(kind As ButtonPredefines)
            Me.Kind = kind
        End Sub
    End Class

    Public Class ButtonPressedEventArgs
        Inherits EventArgs
        Public ReadOnly Property Button As EditorButton

        Public Sub New(button As EditorButton)
            Me.Button = button
        End Sub
    End Class

    Public Delegate Sub ButtonPressedEventHandler(sender As Object, e As ButtonPressedEventArgs)
End Namespace

Namespace DevExpress.XtraEditors.Repository
    ''' <summary>Editor settings. Appearance font and fore colour are applied to the owning control.</summary>
    Public Class RepositoryItem
        Implements ISupportInitialize
        Private _owner As Control
        Public ReadOnly Property Appearance As New AppearanceObject
        ''' <summary>
        ''' Only Appearance reaches the owner in this stub. AppearanceDisabled, AppearanceFocused
        ''' and AppearanceReadOnly are stored but never applied, whereas DevExpress uses them for
        ''' those editor states.
        ''' </summary>
        Public ReadOnly Property AppearanceDisabled As New AppearanceObject
        Public ReadOnly Property AppearanceFocused As New AppearanceObject
        Public ReadOnly Property AppearanceReadOnly As New AppearanceObject

        Friend Property Owner As Control
            Get
                Return _owner
            End Get
            Set(value As Control)
                _owner = value
                AddHandler Appearance.Changed, Sub() Appearance.ApplyTo(_owner)
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem
        Public ReadOnly Property Mask As New Mask.MaskProperties

        Public Property MaxLength As Integer
            Get
                Return DirectCast(Owner, TextBox).MaxLength
            End Get
            Set(value As Integer)
                ' A value of zero or less sets the TextBox limit of 32767 characters, so the
                ' getter then returns 32767. In DevExpress a MaxLength of 0 means no limit and
                ' reads back as 0.
                DirectCast(Owner, TextBox).MaxLength = If(value > 0, value, 32767)
            End Set
        End Property
    End Class

    Public Class RepositoryItemButtonEdit
        Inherits RepositoryItemTextEdit
        Private _style As TextEditStyles
        Public ReadOnly Property Buttons As New List(Of EditorButton)
        Public Property ButtonsStyle As BorderStyles

        ''' <summary>HideTextEditor shows the text read-only; DisableTextEditor makes a combo a pick list.</summary>
        Public Property TextEditStyle As TextEditStyles
            Get
                Return _style
            End Get
            Set(value As TextEditStyles)
                _style = value
                ' Here HideTextEditor only makes the text read-only, the same as
                ' DisableTextEditor. DevExpress hides the text area under HideTextEditor and
                ' leaves the buttons.
                If TypeOf Owner Is TextBox Then DirectCast(Owner, TextBox).ReadOnly = value <> TextEditStyles.Standard
                If TypeOf Owner Is ComboBox Then DirectCast(Owner, ComboBox).DropDownStyle = If(value = TextEditStyles.Standard, ComboBoxStyle.DropDown, ComboBoxStyle.DropDownList)
            End Set
        End Property
    End Class

    Public Class RepositoryItemDateEdit
        Inherits RepositoryItemButtonEdit
        Public ReadOnly Property CalendarTimeProperties As New RepositoryItemButtonEdit
    End Class

    Public Class RepositoryItemComboBox
        Inherits RepositoryItemButtonEdit

        Public ReadOnly Property Items As ComboBox.ObjectCollection
            Get
                Return DirectCast(Owner, ComboBox).Items
            End Get
        End Property
    End Class

    ''' <summary>Multi-line cell editor for grid columns (cells wrap).</summary>
    Public Class RepositoryItemMemoEdit
        Inherits RepositoryItem
    End Class
End Namespace
