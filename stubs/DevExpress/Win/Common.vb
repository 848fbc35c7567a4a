' Stand-in for DevExpress v14.2 (DevExpress.Utils, DevExpress.Utils.Drawing, DevExpress.Data,
' DevExpress.LookAndFeel), written from the callers and public documentation (not DevExpress sources).
Namespace DevExpress.Utils
    Public Enum FormatType
        None
        Numeric
        DateTime
        Custom
    End Enum

    Public Class FormatInfo
        Public Property FormatType As FormatType
        Public Property FormatString As String = ""

        ''' <summary>Display text of a value: FormatString as in String.Format("{0:fmt}").</summary>
        Public Function GetDisplayText(v As Object) As String
            If v Is Nothing OrElse IsDBNull(v) Then Return ""
            ' FormatType is ignored here, so FormatString applies even for FormatType.None, which
            ' turns formatting off in DevExpress.
            If FormatString <> "" AndAlso TypeOf v Is IFormattable Then Return DirectCast(v, IFormattable).ToString(FormatString, Nothing)
            Return v.ToString()
        End Function
    End Class

    Public Class AppearanceOptions
        Public Property UseFont As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseBackColor As Boolean
        Public Property UseBorderColor As Boolean
    End Class

    Public Class AppearanceObject
        Private _font As Font, _fore, _back As Color
        Public Event Changed As EventHandler
        Public ReadOnly Property Options As New AppearanceOptions
        Public Property BorderColor As Color

        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                ' Assigning Font, ForeColor or BackColor does not set the matching Options flag
                ' here. DevExpress sets UseFont, UseForeColor or UseBackColor to True on
                ' assignment.
                _font = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property ForeColor As Color
            Get
                Return _fore
            End Get
            Set(value As Color)
                _fore = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return _back
            End Get
            Set(value As Color)
                _back = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>Copies the set font and colours onto a control.</summary>
        Friend Sub ApplyTo(c As Control)
            If _font IsNot Nothing Then c.Font = _font
            If Not _fore.IsEmpty Then c.ForeColor = _fore
        End Sub
    End Class
End Namespace

Namespace DevExpress.Utils.Drawing
    ''' <summary>Row indicator paint info (CustomDrawRowIndicator's e.Info).</summary>
    Public Class IndicatorObjectInfoArgs
        Public Property DisplayText As String = ""
    End Class
End Namespace

Namespace DevExpress.Data
    Public Enum SummaryItemType
        None
        Sum
    End Enum
End Namespace

Namespace DevExpress.LookAndFeel
    Public Class UserLookAndFeel
        Public Property SkinName As String
        Public Property UseDefaultLookAndFeel As Boolean = True
    End Class
End Namespace
