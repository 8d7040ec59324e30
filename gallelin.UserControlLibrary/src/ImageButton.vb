' A user control that works as a clickable button, drawn either by an inner label showing three
' caller-supplied images or by an inner template control, depending on GraphicsMode. The Text,
' TextAlign and ImageAlign setters copy their values to both inner controls, so switching modes
' keeps them consistent. Mouse and focus events on the label swap between the normal, hover and
' pressed images and repaint at once. Clicks from either inner control, and Enter or Space key
' presses, are raised again as this control's own Click event.
Option Strict On
Option Explicit On 

'''<Summary>
''''Button,das form wie auch der Hintergrund mit der Form andern kann.
''''GraphicsMode controlliert, ob IrgendwelcheBilder oder Standardbilder benutzt werden
''''ButtonTemplate dient als Vorlage für die Grösse des Buttons
''''</Summary>
<System.ComponentModel.DefaultProperty("ImageNormal")> <System.ComponentModel.DefaultEvent("Click")> Public Class ImageButton

Inherits System.Windows.Forms.UserControl
''' <summary>
''' Raised with this ImageButton as sender, never the inner control that was actually clicked.
''' </summary>
Public Event Click(ByVal sender As Object, ByVal e As System.EventArgs)
#Region " Windows Form Designer generierter Code "

Public Sub New()
    MyBase.New()

    'Dieser Aufruf ist für den Windows Form Designer erforderlich.
    InitializeComponent()

    ' Lets BackColor be set to Transparent so the parent's background can show around the button.
    Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
    ' Shows the inner control of the starting mode until GraphicsMode is set.
    Me.GraphicsMode = _enuGraphicsMode
End Sub

#End Region
#Region "Designer Properties"
'*************************************************
'Eigenschaften vom Designer
'*************************************************

Public Property ImageNormal() As System.Drawing.Image
    Get
        Return _imgNormal
    End Get
    Set(ByVal Value As System.Drawing.Image)
        _imgNormal = Value
        ' Only the normal image is shown as soon as it is set. The hover and pressed images wait
        ' for the next mouse, focus or key event.
        ButtonLabel.Image = _imgNormal
    End Set
End Property

Public Property ImageHover() As System.Drawing.Image
    Get
        Return _imgHover
    End Get
    Set(ByVal Value As System.Drawing.Image)
        ' Stored only; shown on mouse enter, focus gain or mouse up.
        _imgHover = Value
    End Set
End Property

Public Property ImagePressed() As System.Drawing.Image
    Get
        Return _imgPressed
    End Get
    Set(ByVal Value As System.Drawing.Image)
        ' Stored only; shown on mouse down or on an Enter or Space key press.
        _imgPressed = Value
    End Set
End Property

Public Property ImageAlign() As System.Drawing.ContentAlignment
    Get
        Return ButtonLabel.ImageAlign
    End Get
    Set(ByVal Value As System.Drawing.ContentAlignment)
        ' The getter reads the label alone, so the template is kept in step here.
        ButtonLabel.ImageAlign = Value
        ButtonTemplate.ImageAlign = Value
    End Set
End Property

Public Property TextAlign() As System.Drawing.ContentAlignment
    Get
        Return ButtonLabel.TextAlign
    End Get
    Set(ByVal Value As System.Drawing.ContentAlignment)
        ButtonLabel.TextAlign = Value
        ButtonTemplate.TextAlign = Value
    End Set
End Property

Public Enum Mode
    System
    User
End Enum
Public Property GraphicsMode() As Mode
    Get
        Return _enuGraphicsMode
    End Get
    Set(ByVal Value As Mode)
        ' Neither inner control is removed; exactly one is visible. In Mode.System the label is
        ' hidden, so the image properties have no visible effect.
        _enuGraphicsMode = Value
        If _enuGraphicsMode = Mode.System Then
            ButtonLabel.Visible = False
            ButtonTemplate.Visible = True
        Else
            ButtonLabel.Visible = True
            ButtonTemplate.Visible = False
        End If
    End Set
End Property

<System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
<System.ComponentModel.LocalizableAttribute(True)> _
<System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Always)> _
<System.ComponentModel.BrowsableAttribute(True)> _
Public Overrides Property Text() As String
    Get
        Return _strText
    End Get
    Set(ByVal Value As String)
        _strText = Value
        ButtonLabel.Text = Value
        ButtonTemplate.Text = Value
    End Set
End Property

#End Region
#Region "Eigene Variablen"
'*************************************************
'Eigene Kontrollvariablen 
'*************************************************

Dim _imgNormal As System.Drawing.Image
Dim _imgHover As System.Drawing.Image
Dim _imgPressed As System.Drawing.Image
Dim _strText As String
''' <summary>
''' User is the default, so a new button starts with the image label showing.
''' </summary>
Dim _enuGraphicsMode As Mode = Mode.User

#End Region
#Region "Eigene Methoden"
''' <summary>
''' Also handles the control's own GotFocus, so keyboard focus shows the hover image too.
''' </summary>
Private Sub ButtonLabel_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonLabel.MouseEnter, MyBase.GotFocus
    ButtonLabel.Image = _imgHover
    Refresh()
End Sub
Private Sub ButtonLabel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonLabel.MouseLeave, MyBase.LostFocus
    ButtonLabel.Image = _imgNormal
    Refresh()
End Sub
Private Sub ButtonLabel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonLabel.MouseDown
    ButtonLabel.Image = _imgPressed
    Refresh()
End Sub
''' <summary>
''' Returns to the hover image rather than the normal one; MouseLeave restores the normal image
''' later.
''' </summary>
Private Sub ButtonLabel_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonLabel.MouseUp
    ButtonLabel.Image = _imgHover
    Refresh()
End Sub
Private Sub ButtonLabel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonLabel.Click, ButtonTemplate.Click
    RaiseEvent Click(Me, e)
End Sub
''' <summary>
''' Asc gives the character code, which is compared with the Keys values: Enter is 13 (carriage
''' return) and Space is 32.
''' </summary>
Private Sub ImageButton_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
    ' The pressed image is painted synchronously before Click and the normal image after it,
    ' because no message loop runs in between.
    If Asc(e.KeyChar) = Keys.Enter Or Asc(e.KeyChar) = Keys.Space Then
        ButtonLabel.Image = _imgPressed
        Refresh()
        RaiseEvent Click(Me, e)
        ' Unlike the mouse path, this ends on the normal image even though the control still has
        ' focus.
        ButtonLabel.Image = _imgNormal
        Refresh()
    End If
End Sub

#End Region
End Class
