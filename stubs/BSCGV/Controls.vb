' Stand-in for the BSCGV UI library's controls. Each inherits the WinForms control it stands for,
' so it works for real; the designer's appearance properties are stored, and the plain ones
' (colours, fonts, text) are applied.
Imports System.Windows.Forms

Namespace BSCGV.BS.CG.WindowUI
    Public Class BSButtonEX
        Inherits Button

        Public Enum BSCOLORTYPR
            None = 0
            DefaultControlColor = 1
        End Enum

        Public Enum BSLINETYPR
            Rectangle = 0
        End Enum

        Public Property BSColorMode As BSCOLORTYPR
        Public Property BSDefaultControlColorFirst As Color
            Get
                Return BackColor
            End Get
            Set(ByVal value As Color)
                BackColor = value
            End Set
        End Property
        Public Property BSDefaultControlColorSecond As Color
        Public Property BSDefaultTxtColor As Color
            Get
                Return ForeColor
            End Get
            Set(ByVal value As Color)
                ForeColor = value
            End Set
        End Property
        Public Property BSFocusedControlColorFirst As Color
        Public Property BSFocusedControlColorSecond As Color
        Public Property BSFocusedTxtColor As Color
        Public Property BSGradientAngle As Single
        Public Property BSHeightLightControlColorFirst As Color
        Public Property BSHeightLightControlColorSecond As Color
        Public Property BSHeightLightTxtColor As Color
        Public Property BSLine_DefaultControlColorFirst As Color
        Public Property BSLine_DefaultControlColorSecond As Color
        Public Property BSLine_FocusedControlColorFirst As Color
        Public Property BSLine_FocusedControlColorSecond As Color
        Public Property BSLine_HeightLightControlColorFirst As Color
        Public Property BSLine_HeightLightControlColorSecond As Color
        Public Property BSOutLineType As BSLINETYPR
        Public Property BSOutLineWidth As Single
        Public Property BSRunDotted As Boolean
    End Class

    Public Class BSButton
        Inherits Button

        Public Enum BSCOLORTYPR
            None = 0
            DefaultControlColor = 1
        End Enum

        Public Property BSColorMode As BSCOLORTYPR
        Public Property BSDefaultControlColor As Color
            Get
                Return BackColor
            End Get
            Set(ByVal value As Color)
                BackColor = value
            End Set
        End Property
        Public Property BSDefaultTxtColor As Color
            Get
                Return ForeColor
            End Get
            Set(ByVal value As Color)
                ForeColor = value
            End Set
        End Property
        Public Property BSFocusedControlColor As Color
        Public Property BSFocusedTxtColor As Color
        Public Property BSHeightLightControlColor As Color
        Public Property BSHeightLightTxtColor As Color
        Public Property BSLine_DefaultControlColor As Color
        Public Property BSLine_FocusedControlColor As Color
        Public Property BSLine_HeightLightControlColor As Color
        Public Property CornerRadius As Integer
    End Class

    Public Class BSPanel
        Inherits Panel

        Public Property BorderColor As Color
        Public Property BorderWidth As Integer
        Public Property BSFrameButton As Boolean
        Public Property BSFrameLeft As Boolean
        Public Property BSFrameRight As Boolean
        Public Property BSFrameTop As Boolean
        Public Property BSIcoImage As Image
        Public Property BSIcoSize As Size
        Public Property BSSegmentingLineColor As Color
        Public Property BSText As String
        Public Property BSTextColor As Color
        Public Property BSTextFont As Font
        Public Property BSTopLineColor As Color
        Public Property BSTopLineHeight As Integer
        Public Property BSTopLinewidth As Integer
        Public Property CornerRadius As Integer
    End Class

    Public Class BSRadioButton
        Inherits RadioButton

        Public Property BSBorderColor As Color
        Public Property BSInnerBorderColor As Color
        Public Property BSOuterBorderColor As Color
        Public Property MaxRadius As Integer
        Public Property MinRadius As Integer
    End Class

    Public Class BSCheckBox
        Inherits CheckBox

        Public Property BSmcc As Color
        Public Property GImage As Image
    End Class

    Public Class BSTextBoxEX
        Inherits TextBox

        Public Enum EditType
            Normal = 0
        End Enum

        Public Enum BSLINETYPR
            LShape = 0
        End Enum

        ''' <summary>Raised when Enter is pressed in the box.</summary>
        Public Event BSDownEnter As KeyPressEventHandler

        Public Property BSText As String
            Get
                Return Text
            End Get
            Set(ByVal value As String)
                Text = value
            End Set
        End Property
        Public Property BSFont As Font
            Get
                Return Font
            End Get
            Set(ByVal value As Font)
                Font = value
            End Set
        End Property
        Public Property BSBackColor As Color
            Get
                Return BackColor
            End Get
            Set(ByVal value As Color)
                BackColor = value
            End Set
        End Property
        Public Property BSMultiline As Boolean
            Get
                Return Multiline
            End Get
            Set(ByVal value As Boolean)
                Multiline = value
            End Set
        End Property
        Public Property BSScrollBars As ScrollBars
            Get
                Return ScrollBars
            End Get
            Set(ByVal value As ScrollBars)
                ScrollBars = value
            End Set
        End Property
        Public Property BSPasswordChar As Char
            Get
                Return PasswordChar
            End Get
            Set(ByVal value As Char)
                PasswordChar = value
            End Set
        End Property
        Public Property BSCornerRadius As Integer
        Public Property BSFocusedColor As Color
        Public Property BSFocusedLine As Boolean
        Public Property BSInputType As EditType
        Public Property BSLeftImage As Image
        Public Property BSLeftImageSize As Size
        Public Property BSMargin As Integer
        Public Property BSmErrColor As Color
        Public Property BSmOutLineColor As Color
        Public Property BSOutLineType As BSLINETYPR
        Public Property BSOutLineWidth As Integer
        Public Property BSRegexOnfoo As Boolean
        Public Property BSRegexTxt As String
        Public Property BSRegexTxtTooltip As String
        Public Property BSRightImage As Image
        Public Property BSRunDotted As Boolean
        Public Property BSTooltip As String

        Public Sub BSGetFocus()
            Focus()
        End Sub

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If e.KeyChar = ChrW(Keys.Enter) Then
                RaiseEvent BSDownEnter(Me, e)
            End If
        End Sub
    End Class
End Namespace
