''' <summary>
''' Splash window that sizes itself to its picture, shows a status text, fades in when activated and
''' fades out when hidden. `_bEnhancedGraphics` chooses between fading in 0.02 opacity steps and
''' switching opacity at once, and `_bCloseOnClick` lets a click on the picture or label hide the
''' form. Both fields are read in the event handlers, so callers set them before the form is shown
''' or clicked.
''' </summary>
Public Class FormSplash


    '############################################################
    '#                                                          #
    '# Form     :  Splash                                       #
    '#                                                          #
    '# Purpose  :  splash screen form                           #
    '#                                                          #
    '############################################################

    Public _bEnhancedGraphics As Boolean = False
    Public _bCloseOnClick As Boolean = False

    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    '############################################################
    '# sub   : FormSplash_Activated()                           #
    '#                                                          #
    '# shows the splash form                                    #
    '#                                                          #
    '############################################################
    Private Sub FormSplash_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

        '- set variable
        Dim dbCurrentOpacity As Double

        '- set form start values
        dbCurrentOpacity = 0.0

        '- load the components
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        ' `PictureBoxSplashScreen.Image` must already be set, or reading its size throws; the form
        ' and picture box both end up two pixels wider and taller than the image.
        Me.Width = PictureBoxSplashScreen.Image.Width + 2
        Me.Height = PictureBoxSplashScreen.Image.Height + 2
        PictureBoxSplashScreen.Width = PictureBoxSplashScreen.Image.Width + 2
        PictureBoxSplashScreen.Height = PictureBoxSplashScreen.Image.Height + 2


        '- show form
        Me.Show()


        ' `Activated` fires each time the form regains focus, so the fade runs again every time,
        ' blocking the UI thread for about 51 repaints.
        If _bEnhancedGraphics Then
            Me.Opacity = 0.0
            Me.Refresh()
            For dbCurrentOpacity = 0.0 To 1.0 Step 0.02
                Me.Opacity = dbCurrentOpacity
                Me.Refresh()
            Next
            ' Adding 0.02 repeatedly in floating point can stop the loop just short of 1.0, so
            ' full opacity is set explicitly.
            Me.Opacity = 1.0
        Else
            Me.Opacity = 1.0
        End If

        Me.Refresh()

    End Sub

    '############################################################
    '# sub   : HideForm()                                       #
    '#                                                          #
    '# hides the splash form                                    #
    '#                                                          #
    '############################################################
    Public Sub HideForm()

        '- set variable
        Dim dbCurrentOpacity As Double

        If _bEnhancedGraphics Then

            ' The same rounding can leave opacity slightly above zero, which does not matter
            ' because `Hide` follows.
            For dbCurrentOpacity = 1.0 To 0.0 Step -0.02
                Me.Opacity = dbCurrentOpacity
                Me.Refresh()
            Next
        Else

            Me.Opacity = 0.0

        End If

        Me.Hide()

    End Sub


    Property SplashStatus() As String
        Get
            Return Me.LabelStatus.Text
        End Get
        Set(ByVal Value As String)
            LabelStatus.Text = Value
            ' Refresh paints the new text at once, even while the UI thread is busy. Mono paints a
            ' window only once its pending window events have been handled.
            System.Windows.Forms.Application.DoEvents()
            Me.Refresh()
        End Set
    End Property

    ''' <summary>
    ''' Both the picture and the status label close the splash, since the label covers part of the
    ''' picture.
    ''' </summary>
    Private Sub SplashScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxSplashScreen.Click, LabelStatus.Click
        If _bCloseOnClick Then HideForm()
    End Sub
End Class
