Option Explicit
Option Strict
''' <summary>
''' Serializable holder for one theme's colours, pictures and graphics settings. Plugins each
''' get their own instance through UserControlTemplate.UserControlStyle.
''' </summary>
<Serializable()> Public Class ClassUserControlStyle
    Public ThemeName As String = ""
    Public ThemePath As String = ""
    Public ThemeOriginalPath As String = ""

    Public IsDefault As Boolean = False

    Public EnhancedGraphics As Boolean = True
    Public GraphicsMode As String = "user"


    Public ColorLight As System.Drawing.Color
    Public ColorMiddleLight As System.Drawing.Color
    Public ColorMiddle As System.Drawing.Color
    Public ColorMiddleDark As System.Drawing.Color
    Public ColorDark As System.Drawing.Color

    Public BitmapBar As System.Drawing.Bitmap
    Public BgBitmap As System.Drawing.Bitmap
    Public BitmapProductLogo As System.Drawing.Bitmap
    Public BitmapSunsetLogo As System.Drawing.Bitmap

    Public BlendStyle As String = ""

    Public PreviewImage As System.Drawing.Bitmap

    ''' <summary>
    ''' Every new style instance creates its own ImageButton control here, even if it is never
    ''' shown. A control cannot be serialized, so a serialized style leaves it out.
    ''' </summary>
    <NonSerialized()> Public ButtonTemplate As New ImageButton
End Class
