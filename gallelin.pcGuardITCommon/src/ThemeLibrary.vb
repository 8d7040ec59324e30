' Loads the GUI themes listed in pcGuardIT.GuiThemes.xml under the startup path. Each listed theme
' file is parsed, either fully or just for its preview image. The resulting styles are put into a
' collection keyed by theme name, and the entry marked Default becomes the current theme.
' SaveDefaultThemeIntoGuiDefFile rebuilds that index from the collection with a new default flag.
' The shared helpers parse "a,r,g,b" colours and "w,h" sizes, and load bitmaps as Nothing when
' they fail. ClassServicesEntry is a plain serializable record of service fields.
Option Strict On
Option Explicit On

Imports System.IO
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports System.Management
Imports Microsoft.Win32
Imports gallelin.UserControlLibrary

Public Class ClassThemeLibrary

    ''' <summary>
    ''' Returns True only if the index has at least one Theme row and no row throws. A missing
    ''' "Theme" table, a theme file that fails to parse, or a duplicate theme name (which the keyed
    ''' Add rejects) makes it return False. Themes added before the failure stay in the collection.
    ''' </summary>
    Public Shared Function LoadGuiThemeIntoCollection(ByVal strApplicationStartupPath As String, _
       ByRef colGuiThemes As Collection, ByRef clsCurrentGuiTheme As ClassUserControlStyle, _
       Optional strDefaultGuiName As String = "default.xml", Optional ByVal bOnlyForPreview As Boolean = False) As Boolean


        Dim blnSuccess As Boolean = False
        Dim clsNewTheme As ClassUserControlStyle
        Dim drRow As DataRow
        Dim dsThemes As New DataSet
        Dim strFilenameSource As String
        Dim strThemePath As String = ""


        strFilenameSource = ""
        Try
            dsThemes.ReadXml(strApplicationStartupPath & "\pcGuardIT.GuiThemes.xml")
            For Each drRow In dsThemes.Tables("Theme").Rows
                strFilenameSource = drRow.Item("Location").ToString

                ' A location starting with ".\" is relative to the startup path. Right(..., Len -
                ' 1) drops only the dot, so ".\themes\blue.xml" becomes
                ' "<startup>\themes\blue.xml". Any other location is used exactly as written.
                If Left(strFilenameSource, 2) = ".\" Then
                    strThemePath = strApplicationStartupPath & Right(strFilenameSource, Len(strFilenameSource) - 1)
                Else
                    strThemePath = strFilenameSource
                End If
                If bOnlyForPreview = True Then
                    clsNewTheme = LoadGuiThemeForPreview(strThemePath)
                Else
                    clsNewTheme = LoadGuiTheme(strThemePath)
                End If
                clsNewTheme.ThemePath = strThemePath
                ' The unresolved location is kept so that saving the index writes back the
                ' relative form.
                clsNewTheme.ThemeOriginalPath = strFilenameSource
                ' If several rows are marked Default, each is flagged IsDefault, but the last one
                ' becomes the current theme. If none is marked, clsCurrentGuiTheme is left
                ' unchanged.
                If CBool(drRow.Item("Default").ToString) = True Then
                    clsCurrentGuiTheme = clsNewTheme
                    clsNewTheme.IsDefault = True
                End If
                colGuiThemes.Add(clsNewTheme, clsNewTheme.ThemeName)
                blnSuccess = True
            Next
        Catch exc As Exception
            blnSuccess = False
        End Try

        drRow = Nothing
        dsThemes.Dispose()

        LoadGuiThemeIntoCollection = blnSuccess
    End Function

    ''' <summary>
    ''' Has no error handling, so a missing file or a missing column is thrown to the caller. The
    ''' theme file's rows overwrite the same object in turn, so the last row wins. Image names are
    ''' resolved against the theme file's own directory.
    ''' </summary>
    Public Shared Function LoadGuiTheme(ByVal strGuiFileName As String) As ClassUserControlStyle

        Dim drRow As DataRow
        Dim dsTheme As New DataSet
        Dim clsGuiTheme As New ClassUserControlStyle

        dsTheme.ReadXml(strGuiFileName)

        For Each drRow In dsTheme.Tables("GuiTheme").Rows
            clsGuiTheme.ThemeName = drRow.Item("DisplayName").ToString
            clsGuiTheme.EnhancedGraphics = CBool(drRow.Item("EnhancedGraphics").ToString)
            clsGuiTheme.GraphicsMode = drRow.Item("GraphicsMode").ToString

            ' The mode is compared without regard to case. "user" reads colours, bitmaps and
            ' button images from the file. "system" reads only the logos and button size, and
            ' fixes BlendStyle to "Horizontal". Any other mode sets just the name, the graphics
            ' flag and the mode.
            If LCase(clsGuiTheme.GraphicsMode) = "user" Then
                clsGuiTheme.ColorLight = ConvertStringToColor(drRow.Item("ColorLight").ToString)
                clsGuiTheme.ColorMiddleLight = ConvertStringToColor(drRow.Item("ColorMiddleLight").ToString)
                clsGuiTheme.ColorMiddle = ConvertStringToColor(drRow.Item("ColorMiddle").ToString)
                clsGuiTheme.ColorMiddleDark = ConvertStringToColor(drRow.Item("ColorMiddleDark").ToString)
                clsGuiTheme.ColorDark = ConvertStringToColor(drRow.Item("ColorDark").ToString)

                clsGuiTheme.BitmapBar = LoadImageFromDisk(Path.GetDirectoryName(strGuiFileName) & System.IO.Path.AltDirectorySeparatorChar & drRow.Item("BitmapBar").ToString)
                clsGuiTheme.BgBitmap = LoadImageFromDisk(Path.GetDirectoryName(strGuiFileName) & System.IO.Path.AltDirectorySeparatorChar & drRow.Item("BgBitmap").ToString)
                clsGuiTheme.BitmapSunsetLogo = LoadImageFromDisk(Path.GetDirectoryName(strGuiFileName) & System.IO.Path.AltDirectorySeparatorChar & drRow.Item("BitmapSunsetLogo").ToString)
                clsGuiTheme.BitmapProductLogo = LoadImageFromDisk(Path.GetDirectoryName(strGuiFileName) & System.IO.Path.AltDirectorySeparatorChar & drRow.Item("BitmapProductLogo").ToString)

                clsGuiTheme.ButtonTemplate.ImageNormal = LoadImageFromDisk(Path.GetDirectoryName(strGuiFileName) & System.IO.Path.AltDirectorySeparatorChar & drRow.Item("Button.ImageNormal").ToString)
                clsGuiTheme.ButtonTemplate.ImageHover = LoadImageFromDisk(Path.GetDirectoryName(strGuiFileName) & System.IO.Path.AltDirectorySeparatorChar & drRow.Item("Button.ImageHover").ToString)
                clsGuiTheme.ButtonTemplate.ImagePressed = LoadImageFromDisk(Path.GetDirectoryName(strGuiFileName) & System.IO.Path.AltDirectorySeparatorChar & drRow.Item("Button.ImagePressed").ToString)
                clsGuiTheme.ButtonTemplate.GraphicsMode = ImageButton.Mode.User
                clsGuiTheme.ButtonTemplate.Size = ConvertStringToSize(drRow.Item("Button.Size").ToString)
                clsGuiTheme.ButtonTemplate.ForeColor = ConvertStringToColor(drRow.Item("Button.ForeColor").ToString)
                clsGuiTheme.BlendStyle = drRow.Item("BlendStyle").ToString
            ElseIf LCase(clsGuiTheme.GraphicsMode) = "system" Then
                clsGuiTheme.BitmapSunsetLogo = LoadImageFromDisk(Path.GetDirectoryName(strGuiFileName) & System.IO.Path.AltDirectorySeparatorChar & drRow.Item("BitmapSunsetLogo").ToString)
                clsGuiTheme.BitmapProductLogo = LoadImageFromDisk(Path.GetDirectoryName(strGuiFileName) & System.IO.Path.AltDirectorySeparatorChar & drRow.Item("BitmapProductLogo").ToString)
                clsGuiTheme.ButtonTemplate.GraphicsMode = ImageButton.Mode.System
                clsGuiTheme.ButtonTemplate.Size = ConvertStringToSize(drRow.Item("Button.Size").ToString)
                clsGuiTheme.BlendStyle = "Horizontal"
            End If
        Next
        drRow = Nothing
        dsTheme.Dispose()

        LoadGuiTheme = clsGuiTheme
    End Function

    ''' <summary>
    ''' Reads only the name, the graphics flag, the mode and the preview image, skipping the colours
    ''' and button bitmaps that LoadGuiTheme loads.
    ''' </summary>
    Public Shared Function LoadGuiThemeForPreview(ByVal strGuiFileName As String) As ClassUserControlStyle

        Dim drRow As DataRow
        Dim dsTheme As New DataSet
        Dim clsGuiTheme As New ClassUserControlStyle

        dsTheme.ReadXml(strGuiFileName)
        For Each drRow In dsTheme.Tables("GuiTheme").Rows
            clsGuiTheme.ThemeName = drRow.Item("DisplayName").ToString()
            clsGuiTheme.EnhancedGraphics = CBool(drRow.Item("EnhancedGraphics").ToString)
            clsGuiTheme.GraphicsMode = drRow.Item("GraphicsMode").ToString()
            clsGuiTheme.PreviewImage = LoadImageFromDisk(Path.GetDirectoryName(strGuiFileName) & System.IO.Path.AltDirectorySeparatorChar & drRow.Item("PreviewImage").ToString)
        Next
        drRow = Nothing
        dsTheme.Dispose()

        LoadGuiThemeForPreview = clsGuiTheme
    End Function

    ''' <summary>
    ''' Builds a fresh table from the XSD, with one row per theme in collection order, and
    ''' overwrites the index file. Only the theme whose name matches gets Default "True". If no name
    ''' matches, every row is "False". Schema read errors propagate, but write errors are ignored.
    ''' </summary>
    Public Shared Sub SaveDefaultThemeIntoGuiDefFile(ByRef _colThemes As Collection, ByVal _strNewDefaultThemeName As String)
        Dim row As DataRow
        Dim dsThemes As New DataSet
        Dim clsNewTheme As ClassUserControlStyle

        dsThemes.ReadXmlSchema(Application.StartupPath & "\pcGuardIT.GuiThemes.xsd")
        For Each clsNewTheme In _colThemes
            ' The first table in the schema is assumed to hold the Location and Default columns.
            row = dsThemes.Tables(0).NewRow
            row.Item("Location") = clsNewTheme.ThemeOriginalPath
            If clsNewTheme.ThemeName = _strNewDefaultThemeName Then
                row.Item("Default") = "True"
            Else
                row.Item("Default") = "False"
            End If
            dsThemes.Tables(0).Rows.Add(row)
        Next
        Try
            dsThemes.WriteXml(Application.StartupPath & "\pcGuardIT.GuiThemes.xml")
        Catch exc As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Parses "alpha,red,green,blue", so "255,0,128,64" gives an opaque colour with R=0, G=128,
    ''' B=64. CByte throws on any part outside 0 to 255 or that is not numeric, and fewer than four
    ''' parts throws an index error.
    ''' </summary>
    Public Shared Function ConvertStringToColor(ByVal strColor As String) As System.Drawing.Color
        Dim astrColorParts() As String
        Dim clrNewColor As Color

        astrColorParts = Split(strColor, ",")
        clrNewColor = Color.FromArgb(CInt(CByte(astrColorParts(0))), CInt(CByte(astrColorParts(1))), CInt(CByte(astrColorParts(2))), CInt(CByte(astrColorParts(3))))

        ConvertStringToColor = clrNewColor

    End Function

    ''' <summary>
    ''' Parses "width,height", so "120,30" gives Width=120 and Height=30. Missing or non-numeric
    ''' parts throw.
    ''' </summary>
    Public Shared Function ConvertStringToSize(ByVal strSize As String) As System.Drawing.Size
        Dim astrSizeParts() As String
        Dim newSize As Size

        astrSizeParts = Split(strSize, ",")
        newSize.Width = CInt(astrSizeParts(0))
        newSize.Height = CInt(astrSizeParts(1))

        ConvertStringToSize = newSize
    End Function

    ''' <summary>
    ''' Returns Nothing instead of throwing when the file is missing or is not an image, so themes
    ''' can load with absent images.
    ''' </summary>
    Public Shared Function LoadImageFromDisk(ByVal strFileNameAndPath As String) As System.Drawing.Bitmap
        Dim bmImage As Bitmap = Nothing

        Try
            ' Bitmap takes no backslash paths under Mono: they are turned into forward slashes.
            bmImage = New Bitmap(strFileNameAndPath.Replace("\"c, "/"c))
        Catch exc As Exception

        End Try
        LoadImageFromDisk = bmImage
    End Function

End Class

''' <summary>
''' Serializable record of one service's settings and state. Strings default to empty and flags to
''' False until they are filled in.
''' </summary>
<Serializable()> _
Public Class ClassServicesEntry
    Public ServiceName As String = ""
    Public ServiceCaption As String = ""
    Public ServiceDescription As String = ""
    Public ServiceStartType As String = ""
    Public ServiceStatus As String = ""
    Public ServiceAccount As String = ""
    Public ServiceStartMode As String = ""
    Public ServiceAcceptPause As Boolean = False
    Public ServiceAcceptStop As Boolean = False
    Public ServiceDesktopInteract As Boolean = False
    Public ServiceErrorControl As String = ""
    Public ServiceSystemName As String = ""
    Public Checked As Boolean = False
    Public ServicePresent As Boolean = False
End Class
