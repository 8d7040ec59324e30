' Stand-in for VbPowerPack, an outside control library no registry serves: the panel that paints
' a colour blend and the tray notification window, with the members pcGuardIT calls.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Namespace VbPowerPack

    Public Enum BlendStyle
        Horizontal
        Vertical
        ForwardDiagonal
        BackwardDiagonal
    End Enum

    ''' <summary>A blend from StartColor to FinishColor in the direction of Style.</summary>
    Public Class BlendFill
        Public ReadOnly Style As BlendStyle
        Public ReadOnly StartColor As Color
        Public ReadOnly FinishColor As Color

        Public Sub New(ByVal enuStyle As BlendStyle, ByVal clrStart As Color, ByVal clrFinish As Color)
            Style = enuStyle
            StartColor = clrStart
            FinishColor = clrFinish
        End Sub
    End Class

    ''' <summary>A panel whose background is its Blend; without one it is a plain panel.</summary>
    Public Class BlendPanel
        Inherits Panel

        Private _blend As BlendFill

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property Blend() As BlendFill
            Get
                Return _blend
            End Get
            Set(ByVal Value As BlendFill)
                _blend = Value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
            If _blend Is Nothing OrElse ClientRectangle.Width = 0 OrElse ClientRectangle.Height = 0 Then
                MyBase.OnPaintBackground(e)
                Return
            End If
            Dim sngAngle As Single
            Select Case _blend.Style
                Case BlendStyle.Vertical
                    sngAngle = 90
                Case BlendStyle.ForwardDiagonal
                    sngAngle = 45
                Case BlendStyle.BackwardDiagonal
                    sngAngle = 135
                Case Else
                    sngAngle = 0
            End Select
            Using brush As New LinearGradientBrush(ClientRectangle, _blend.StartColor, _blend.FinishColor, sngAngle)
                e.Graphics.FillRectangle(brush, ClientRectangle)
            End Using
        End Sub
    End Class

    Public Enum NotificationShowStyle
        InOut
    End Enum

    ''' <summary>The tray notification window's settings.</summary>
    Public Class NotificationWindow
        Inherits Component

        Public BottomImage As Image
        Public CornerImage As Image
        Public CloseButton As Boolean
        Public DefaultText As String
        Public Font As Font
        Public ForeColor As Color
        Public RightToLeft As RightToLeft
        Public ShowStyle As NotificationShowStyle

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub
    End Class

End Namespace
