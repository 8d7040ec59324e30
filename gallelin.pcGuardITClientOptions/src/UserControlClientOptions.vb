' Provides the client options panel: it themes its controls, shows the stored settings, enables
' fields according to which communication channels are checked, and validates and saves changes.
' InitializeControlStyle applies the colors, hands the style to the embedded theme selector, then
' reloads clsProperties and copies it into the controls. The save label validates the syslog and
' enterprise server fields and, only when every check passes, copies the controls back into
' clsProperties and saves them along with the chosen theme. The enable-status helpers and the
' CheckedChanged handlers share one rule: a dependent field is enabled only while its master
' checkbox, and for mail fields also CheckBoxCommEmail, is checked.
Imports gallelin.UserControlLibrary
Imports gallelin.pcGuardITCommon
Imports gallelin.pcGuardITThemesSelector

Partial Public Class UserControlClientOptions
    Inherits gallelin.UserControlLibrary.UserControlTemplate

    Private Sub DefineLicenseRequirement()
        Me._clsModuleLicRequirement.ProduktId = "10"                ' Saves the product ID which is used for this project
        Me._clsModuleLicRequirement.VersionMajor = Me.Version.Split("."c)(0).ToString
        Me._clsModuleLicRequirement.VersionMinor = Me.Version.Split("."c)(1).ToString
        Me._clsModuleLicRequirement.ProduktSubId = 1     'Client
        Me._clsModuleLicRequirement.ModuleId = 1                 ' In case there are different modules, which on specifies with different keys
        ' With LicenseRequired False, this module declares its identifiers but asks for no key.
        Me._clsModuleLicRequirement.LicenseRequired = False
    End Sub


    ''' <summary>
    ''' Applies the theme before loading settings, because the load at the end also sets which
    ''' fields are enabled and must see the finished controls.
    ''' </summary>
    Public Function InitializeControlStyle()
        ' Keeps the style's enhanced-graphics flag in the inherited field so other code of the
        ' control can read it.
        bEnhancedGraphics = UserControlStyle.EnhancedGraphics
        ' In "user" mode every color comes from UserControlStyle: ColorMiddle for panels and
        ' checkboxes on the background, ColorMiddleLight for section labels and input fields.
        If UserControlStyle.GraphicsMode = "user" Then
            Me.BackColor = UserControlStyle.ColorMiddle
            Me.PanelBottom.BackColor = UserControlStyle.ColorMiddle
            Me.PictureBoxOptionsBackground.BackColor = UserControlStyle.ColorLight
            Me.PictureBoxOptionsBackground.Image = UserControlStyle.BgBitmap

            Me.LabelOptionsMailDescr.BackColor = UserControlStyle.ColorMiddleLight
            Me.LabelforPgServerInformation.BackColor = UserControlStyle.ColorMiddleLight
            Me.LabelOptionsKeyDescr.BackColor = UserControlStyle.ColorMiddleLight
            Me.LabelOptionsCommSyslogSettings.BackColor = UserControlStyle.ColorMiddleLight
            Me.LabelOptionsMailDescr.BackColor = UserControlStyle.ColorMiddleLight
            Me.LabelEventLogSettings.BackColor = UserControlStyle.ColorMiddleLight
            Me.LabelThemeSettings.BackColor = UserControlStyle.ColorMiddleLight
            Me.TextBoxOptEmail.BackColor = UserControlStyle.ColorMiddleLight
            Me.TextBoxOptPass.BackColor = UserControlStyle.ColorMiddleLight

            Me.CheckBoxCommEmail.BackColor = UserControlStyle.ColorMiddle
            Me.CheckBoxCommRemoting.BackColor = UserControlStyle.ColorMiddle
            Me.CheckBoxCommRemoting.ForeColor = UserControlStyle.ColorLight

            Me.TextBoxOptEmailTo.BackColor = UserControlStyle.ColorMiddleLight
            Me.TextBoxSmtpServer.BackColor = UserControlStyle.ColorMiddleLight
            Me.TextBoxOptEmailFrom.BackColor = UserControlStyle.ColorMiddleLight
            Me.ComboBoxMailFormat.BackColor = UserControlStyle.ColorMiddleLight
            Me.ComboBoxMailPictureFormat.BackColor = UserControlStyle.ColorMiddleLight

            Me.CheckBoxSmtpAuth.BackColor = UserControlStyle.ColorMiddle
            Me.TextBoxSmtpAuthUser.BackColor = UserControlStyle.ColorMiddleLight
            Me.TextBoxSmtpAuthPass.BackColor = UserControlStyle.ColorMiddleLight

            Me.TextBoxDummyForDateCheckboxes.BackColor = UserControlStyle.ColorMiddleLight
            Me.CheckBoxMonday.BackColor = UserControlStyle.ColorMiddleLight
            Me.CheckBoxTuesday.BackColor = UserControlStyle.ColorMiddleLight
            Me.CheckBoxWednesday.BackColor = UserControlStyle.ColorMiddleLight
            Me.CheckBoxThursday.BackColor = UserControlStyle.ColorMiddleLight
            Me.CheckBoxFriday.BackColor = UserControlStyle.ColorMiddleLight
            Me.CheckBoxSaturday.BackColor = UserControlStyle.ColorMiddleLight
            Me.CheckBoxSunday.BackColor = UserControlStyle.ColorMiddleLight

            Me.TextBoxPgServerIpAddress.BackColor = UserControlStyle.ColorMiddleLight
            Me.TextBoxPgServerIpPort.BackColor = UserControlStyle.ColorMiddleLight
            Me.TextBoxPgClientIpAddress.BackColor = UserControlStyle.ColorMiddleLight
            Me.TextBoxPgClientIpPort.BackColor = UserControlStyle.ColorMiddleLight

            Me.TextBoxSyslogServerIpAddress.BackColor = UserControlStyle.ColorMiddleLight
            Me.TextBoxSyslogServerIpPort.BackColor = UserControlStyle.ColorMiddleLight

            Me.CheckBoxConsiderUserName.BackColor = UserControlStyle.ColorMiddle

            ' The save label copies size, colors, the three state images and graphics mode from
            ' the shared button template, so it matches the other buttons in the theme.
            Me.LabelOptionsSave.Size = UserControlStyle.ButtonTemplate.Size
            Me.LabelOptionsSave.ForeColor = UserControlStyle.ButtonTemplate.ForeColor
            Me.LabelOptionsSave.BackColor = UserControlStyle.ButtonTemplate.BackColor
            Me.LabelOptionsSave.ImageHover = UserControlStyle.ButtonTemplate.ImageHover
            Me.LabelOptionsSave.ImageNormal = UserControlStyle.ButtonTemplate.ImageNormal
            Me.LabelOptionsSave.ImagePressed = UserControlStyle.ButtonTemplate.ImagePressed
            Me.LabelOptionsSave.GraphicsMode = UserControlStyle.ButtonTemplate.GraphicsMode

        Else ' graphics come from skin or executable directory
            ' In this branch only size and graphics mode come from the template; the section
            ' labels just get white text so they stay readable on skin graphics.
            Me.LabelOptionsSave.Size = UserControlStyle.ButtonTemplate.Size
            Me.LabelOptionsSave.GraphicsMode = UserControlStyle.ButtonTemplate.GraphicsMode

            Me.LabelOptionsKeyDescr.ForeColor = Color.White
            Me.LabelOptionsCommSyslogSettings.ForeColor = Color.White
            Me.LabelOptionsMailDescr.ForeColor = Color.White
            Me.LabelforPgServerInformation.ForeColor = Color.White
            Me.LabelEventLogSettings.ForeColor = Color.White
            Me.LabelThemeSettings.ForeColor = Color.White
            Me.LabelOptionsCommSyslogSettings.ForeColor = Color.White


        End If

        ' The selector must receive the style object before its own InitializeControlStyle runs,
        ' since that call reads it.
        Me.UserControlThemesSelectorInOptions.UserControlStyle = UserControlStyle
        Me.UserControlThemesSelectorInOptions.InitializeControlStyle()


        ' Load Properties
        Me.clsProperties.LoadProperties()
        ' Runs after LoadProperties so the controls show the values just loaded, and it ends by
        ' setting the enabled state of all dependent fields.
        LoadPropertiesFromClassIntoForm()

    End Function

    ''' <summary>
    ''' Validates with a single flag instead of returning early, so every empty required field is
    ''' marked MistyRose in one pass; nothing is written unless all checks pass.
    ''' </summary>
    Private Sub LabelOptionsSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelOptionsSave.Click
        Dim bok As Boolean

        bok = True

        ' Syslog address and port are required only while syslog is checked; otherwise any earlier
        ' MistyRose mark is reset to the normal field color.
        If Me.CheckBoxCommSyslog.Checked Then
            If Me.TextBoxSyslogServerIpAddress.Text = "" Then
                Me.TextBoxSyslogServerIpAddress.BackColor = Color.MistyRose
                bok = False
            Else
                Me.TextBoxSyslogServerIpAddress.BackColor = UserControlStyle.ColorMiddleLight
            End If

            If Me.TextBoxSyslogServerIpPort.Text = "" Then
                Me.TextBoxSyslogServerIpPort.BackColor = Color.MistyRose
                bok = False
            Else
                Me.TextBoxSyslogServerIpPort.BackColor = UserControlStyle.ColorMiddleLight
            End If
        Else
            Me.TextBoxSyslogServerIpAddress.BackColor = UserControlStyle.ColorMiddleLight
            Me.TextBoxSyslogServerIpPort.BackColor = UserControlStyle.ColorMiddleLight
        End If

        ' With remoting on, server address, server port and client port must be non-empty; the
        ' client address box is not checked here.
        If Me.CheckBoxCommRemoting.Checked Then
            If Me.TextBoxPgServerIpAddress.Text = "" Then
                Me.TextBoxPgServerIpAddress.BackColor = Color.MistyRose
                bok = False
            Else
                Me.TextBoxPgServerIpAddress.BackColor = UserControlStyle.ColorMiddleLight
            End If

            If Me.TextBoxPgServerIpPort.Text = "" Then
                Me.TextBoxPgServerIpPort.BackColor = Color.MistyRose
                bok = False
            Else
                Me.TextBoxPgServerIpPort.BackColor = UserControlStyle.ColorMiddleLight
            End If

            If Me.TextBoxPgClientIpPort.Text = "" Then
                Me.TextBoxPgClientIpPort.BackColor = Color.MistyRose
                bok = False
            Else
                Me.TextBoxPgClientIpPort.BackColor = UserControlStyle.ColorMiddleLight
            End If

        Else
            Me.TextBoxPgServerIpAddress.BackColor = UserControlStyle.ColorMiddleLight
            Me.TextBoxPgServerIpPort.BackColor = UserControlStyle.ColorMiddleLight
            Me.TextBoxPgClientIpPort.BackColor = UserControlStyle.ColorMiddleLight
        End If

        ' Client and server port may not be the same text. This check runs even when remoting is
        ' off, after the remoting block, so the highlight of two equal ports stays.
        If Me.TextBoxPgClientIpPort.Text = Me.TextBoxPgServerIpPort.Text Then
            ' The comparison is of raw text: two empty boxes count as equal, so with both ports
            ' empty the save is refused even with remoting off, while "8080" and " 8080" count as
            ' different.
            Me.TextBoxPgClientIpPort.BackColor = Color.MistyRose
            Me.TextBoxPgServerIpPort.BackColor = Color.MistyRose
            bok = False
        End If

        ' Declared outside the loop, so it still holds the last log after the loop ends.
        Dim aEventLogs As System.Diagnostics.EventLog

        If bok Then
            ' Compares against clsProperties before LoadPropertiesFromFormIntoClass overwrites it
            ' further down; run after that copy, the two values would always match and the files
            ' would never be emptied.
            If clsProperties.UserNameForEventLogFilter <> Me.CheckBoxConsiderUserName.Checked Then
                Dim evLogs As System.Diagnostics.EventLog()
                Dim fs As IO.FileStream
                ' Any failure in listing logs or truncating a file is swallowed here, and the save
                ' below still runs.
                Try
                    ' Lists the event logs of the local machine; each log name is used to build a
                    ' configuration file name.
                    evLogs = System.Diagnostics.EventLog.GetEventLogs
                    For Each aEventLogs In evLogs
                        ' Empties the per-log configuration file for each event log, e.g.
                        ' "pcGuardIT.EventLogConfiguration.Application.xml" in the startup folder.
                        ' A log without a file is passed over (FileMode.Truncate needs the file).
                        If IO.File.Exists(Application.StartupPath + "\pcGuardIT.EventLogConfiguration." & aEventLogs.Log.ToString() & ".xml") Then
                            ' Opening with Truncate cuts the file to zero length, and closing at
                            ' once releases the handle, so the emptied file is left for later
                            ' readers.
                            fs = New IO.FileStream(Application.StartupPath + "\pcGuardIT.EventLogConfiguration." & aEventLogs.Log.ToString() & ".xml", IO.FileMode.Truncate)
                            fs.Close()
                        End If
                    Next
                    aEventLogs.Dispose()
                    evLogs = Nothing

                Catch ex As Exception

                End Try
            End If
            ' Save New Settings
            LoadPropertiesFromFormIntoClass()
            ' The properties object is passed to its own SaveProperties as the source of the
            ' values to write.
            clsProperties.SaveProperties(clsProperties)

            ' The theme choice is saved separately from clsProperties, and the config-changed log
            ' file is created only after both saves.
            Me.UserControlThemesSelectorInOptions.SaveNewDefaultThemeFromCombobox()
            ClassCommon.CreateConfigChangedLogfile(True)

        End If

    End Sub


    ''' <summary>
    ''' Auth user and password follow this checkbox, but only while e-mail is checked; see
    ''' SetSmtpAuthFieldsEnableStatus.
    ''' </summary>
    Private Sub CheckBoxSmtpAuth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxSmtpAuth.CheckedChanged
        SetSmtpAuthFieldsEnableStatus()
    End Sub

    ''' <summary>
    ''' Checking "every day" disables the seven day boxes, since the individual days then do not
    ''' decide sending; their checked state is kept.
    ''' </summary>
    Private Sub CheckBoxSendEveryDay_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxSendEveryDay.CheckedChanged
        Me.CheckBoxMonday.Enabled = Not Me.CheckBoxSendEveryDay.Checked
        Me.CheckBoxTuesday.Enabled = Not Me.CheckBoxSendEveryDay.Checked
        Me.CheckBoxWednesday.Enabled = Not Me.CheckBoxSendEveryDay.Checked
        Me.CheckBoxThursday.Enabled = Not Me.CheckBoxSendEveryDay.Checked
        Me.CheckBoxFriday.Enabled = Not Me.CheckBoxSendEveryDay.Checked
        Me.CheckBoxSaturday.Enabled = Not Me.CheckBoxSendEveryDay.Checked
        Me.CheckBoxSunday.Enabled = Not Me.CheckBoxSendEveryDay.Checked
    End Sub


    ''' <summary>
    ''' Copies every control into clsProperties; UseOnlineService, LicenseKeyManagerServerIP and
    ''' GuiUseEffects are set to fixed values, whatever the form shows.
    ''' </summary>
    Public Sub LoadPropertiesFromFormIntoClass()
        ' Start value for the seven-character day mask; the seven Mid statements below replace
        ' every character, so it never reaches LogSendDays unchanged.
        Dim sTmp As String = "1111100"
        Try
            ' Load key and send information from textboxes into the class
            clsProperties.KeyUserID = Me.TextBoxOptEmail.Text
            clsProperties.KeyPasswd = Me.TextBoxOptPass.Text
            clsProperties.UseOnlineService = True
            clsProperties.LicenseKeyManagerServerIP = "127.0.0.1"

            clsProperties.MailTo = Me.TextBoxOptEmailTo.Text
            clsProperties.MailFrom = Me.TextBoxOptEmailFrom.Text
            clsProperties.MailSmtpServerIP = Me.TextBoxSmtpServer.Text
            clsProperties.MailFormat = Me.ComboBoxMailFormat.Text
            clsProperties.MailPictureFormat = Me.ComboBoxMailPictureFormat.Text

            clsProperties.SmtpServerNeedsAuth = Me.CheckBoxSmtpAuth.Checked
            clsProperties.MailSmtpUser = Me.TextBoxSmtpAuthUser.Text
            clsProperties.MailSmtpPass = Me.TextBoxSmtpAuthPass.Text

            ' Stored as the picker's full date and time text in the current culture;
            ' LoadPropertiesFromClassIntoForm reads it back with CDate.
            clsProperties.LogTimeToSend = Me.DateTimePickerTimeToSend.Value.ToString()
            clsProperties.LogSendEveryDay = Me.CheckBoxSendEveryDay.Checked
            ' CInt(True) is -1 in Visual Basic, so the last character of "-1" gives "1", and False
            ' gives "0"; with only Monday and Wednesday checked the mask becomes "1010000".
            Mid(sTmp, 1, 1) = Microsoft.VisualBasic.Right(CInt(Me.CheckBoxMonday.Checked).ToString, 1)
            Mid(sTmp, 2, 1) = Microsoft.VisualBasic.Right(CInt(Me.CheckBoxTuesday.Checked).ToString, 1)
            Mid(sTmp, 3, 1) = Microsoft.VisualBasic.Right(CInt(Me.CheckBoxWednesday.Checked).ToString, 1)
            Mid(sTmp, 4, 1) = Microsoft.VisualBasic.Right(CInt(Me.CheckBoxThursday.Checked).ToString, 1)
            Mid(sTmp, 5, 1) = Microsoft.VisualBasic.Right(CInt(Me.CheckBoxFriday.Checked).ToString, 1)
            Mid(sTmp, 6, 1) = Microsoft.VisualBasic.Right(CInt(Me.CheckBoxSaturday.Checked).ToString, 1)
            Mid(sTmp, 7, 1) = Microsoft.VisualBasic.Right(CInt(Me.CheckBoxSunday.Checked).ToString, 1)
            clsProperties.LogSendDays = sTmp

            clsProperties.GuiUseEffects = True
            clsProperties.UserNameForEventLogFilter = Me.CheckBoxConsiderUserName.Checked
            clsProperties.EnterpriseServerIp = Me.TextBoxPgServerIpAddress.Text
            ' Ports are stored as the typed text, not as numbers.
            clsProperties.EnterpriseServerPort = Me.TextBoxPgServerIpPort.Text
            clsProperties.ClientServerPort = Me.TextBoxPgClientIpPort.Text

            clsProperties.SyslogServerIp = Me.TextBoxSyslogServerIpAddress.Text
            clsProperties.SyslogServerPort = Me.TextBoxSyslogServerIpPort.Text

            clsProperties.CommSendEmail = Me.CheckBoxCommEmail.Checked
            clsProperties.CommRemoting = Me.CheckBoxCommRemoting.Checked
            clsProperties.CommSyslog = Me.CheckBoxCommSyslog.Checked

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Copies clsProperties into the controls; assigning Checked fires the CheckedChanged handlers,
    ''' so the final enabled state is set at the end.
    ''' </summary>
    Public Sub LoadPropertiesFromClassIntoForm()
        Dim sTmp As String = "1111100"
        Try
            Me.TextBoxOptEmail.Text = clsProperties.KeyUserID
            Me.TextBoxOptPass.Text = clsProperties.KeyPasswd

            Me.TextBoxOptEmailTo.Text = clsProperties.MailTo
            Me.TextBoxOptEmailFrom.Text = clsProperties.MailFrom
            Me.TextBoxSmtpServer.Text = clsProperties.MailSmtpServerIP
            Me.ComboBoxMailFormat.Text = clsProperties.MailFormat
            Me.ComboBoxMailPictureFormat.Text = clsProperties.MailPictureFormat

            Me.CheckBoxSmtpAuth.Checked = clsProperties.SmtpServerNeedsAuth
            Me.TextBoxSmtpAuthUser.Text = clsProperties.MailSmtpUser
            Me.TextBoxSmtpAuthPass.Text = clsProperties.MailSmtpPass

            ' CDate parses the text written by LoadPropertiesFromFormIntoClass; text it cannot
            ' parse throws, and every assignment below, including the enable-status calls, is
            ' skipped.
            Me.DateTimePickerTimeToSend.Value = CDate(clsProperties.LogTimeToSend)
            Me.CheckBoxSendEveryDay.Checked = clsProperties.LogSendEveryDay

            sTmp = clsProperties.LogSendDays
            ' Each character of the mask is one day starting with Monday; CBool("1") is True and
            ' CBool("0") False, while a mask shorter than seven characters gives an empty Mid and
            ' CBool throws.
            Me.CheckBoxMonday.Checked = CBool(Mid(sTmp, 1, 1))
            Me.CheckBoxTuesday.Checked = CBool(Mid(sTmp, 2, 1))
            Me.CheckBoxWednesday.Checked = CBool(Mid(sTmp, 3, 1))
            Me.CheckBoxThursday.Checked = CBool(Mid(sTmp, 4, 1))
            Me.CheckBoxFriday.Checked = CBool(Mid(sTmp, 5, 1))
            Me.CheckBoxSaturday.Checked = CBool(Mid(sTmp, 6, 1))
            Me.CheckBoxSunday.Checked = CBool(Mid(sTmp, 7, 1))


            Me.TextBoxPgServerIpAddress.Text = clsProperties.EnterpriseServerIp
            Me.TextBoxPgServerIpPort.Text = clsProperties.EnterpriseServerPort
            Me.TextBoxPgClientIpPort.Text = clsProperties.ClientServerPort
            Me.TextBoxSyslogServerIpAddress.Text = clsProperties.SyslogServerIp
            Me.TextBoxSyslogServerIpPort.Text = clsProperties.SyslogServerPort
            Me.CheckBoxCommEmail.Checked = clsProperties.CommSendEmail
            Me.CheckBoxCommRemoting.Checked = clsProperties.CommRemoting
            Me.CheckBoxCommSyslog.Checked = clsProperties.CommSyslog
            Me.CheckBoxConsiderUserName.Checked = clsProperties.UserNameForEventLogFilter

            ' Runs after every checkbox is set, because the handlers fired during the assignments
            ' above can enable fields piecemeal; for example the "every day" handler enables day
            ' boxes without regard to e-mail.
            SetAllEmailFieldsEnableStatus()
            SetAllPgEnterpriseServerFieldsEnableStatus()
            SetAllSyslogServerFieldsEnableStatus()

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Re-enables or disables the enterprise server fields whenever remoting is toggled, also
    ''' during loading.
    ''' </summary>
    Private Sub CheckBoxCommRemoting_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxCommRemoting.CheckedChanged
        SetAllPgEnterpriseServerFieldsEnableStatus()
    End Sub

    Private Sub CheckBoxCommEmail_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxCommEmail.CheckedChanged
        SetAllEmailFieldsEnableStatus()
    End Sub


    ''' <summary>
    ''' Puts the cursor in the first field each time the panel becomes visible.
    ''' </summary>
    Private Sub UserControlClientOptions_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            Me.TextBoxOptEmail.Focus()
        End If
    End Sub

    ''' <summary>
    ''' CheckBoxCommEmail is the master switch for every mail field; the two calls at the end then
    ''' refine the day boxes and auth fields, which depend on a second checkbox.
    ''' </summary>
    Private Sub SetAllEmailFieldsEnableStatus()
        Me.TextBoxSmtpServer.Enabled = Me.CheckBoxCommEmail.Checked
        Me.TextBoxOptEmailTo.Enabled = Me.CheckBoxCommEmail.Checked
        Me.TextBoxOptEmailFrom.Enabled = Me.CheckBoxCommEmail.Checked
        Me.ComboBoxMailPictureFormat.Enabled = Me.CheckBoxCommEmail.Checked
        Me.ComboBoxMailFormat.Enabled = Me.CheckBoxCommEmail.Checked
        Me.CheckBoxSmtpAuth.Enabled = Me.CheckBoxCommEmail.Checked
        Me.TextBoxSmtpAuthUser.Enabled = Me.CheckBoxCommEmail.Checked
        Me.TextBoxSmtpAuthPass.Enabled = Me.CheckBoxCommEmail.Checked
        Me.DateTimePickerTimeToSend.Enabled = Me.CheckBoxCommEmail.Checked
        Me.CheckBoxSendEveryDay.Enabled = Me.CheckBoxCommEmail.Checked


        ' These calls must follow the blanket assignments above: with e-mail on but auth off, the
        ' auth fields are enabled a few lines earlier and disabled again here.
        SetEmailDayFieldsEnableStatus()
        SetSmtpAuthFieldsEnableStatus()

    End Sub

    ''' <summary>
    ''' Day boxes are usable only when e-mail is on and "every day" is off; with e-mail off all
    ''' seven are disabled regardless of "every day".
    ''' </summary>
    Private Sub SetEmailDayFieldsEnableStatus()
        If Me.CheckBoxCommEmail.Checked Then
            Me.CheckBoxMonday.Enabled = Not Me.CheckBoxSendEveryDay.Checked
            Me.CheckBoxTuesday.Enabled = Not Me.CheckBoxSendEveryDay.Checked
            Me.CheckBoxWednesday.Enabled = Not Me.CheckBoxSendEveryDay.Checked
            Me.CheckBoxThursday.Enabled = Not Me.CheckBoxSendEveryDay.Checked
            Me.CheckBoxFriday.Enabled = Not Me.CheckBoxSendEveryDay.Checked
            Me.CheckBoxSaturday.Enabled = Not Me.CheckBoxSendEveryDay.Checked
            Me.CheckBoxSunday.Enabled = Not Me.CheckBoxSendEveryDay.Checked
        Else
            Me.CheckBoxMonday.Enabled = False
            Me.CheckBoxTuesday.Enabled = False
            Me.CheckBoxWednesday.Enabled = False
            Me.CheckBoxThursday.Enabled = False
            Me.CheckBoxFriday.Enabled = False
            Me.CheckBoxSaturday.Enabled = False
            Me.CheckBoxSunday.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Auth user and password need both e-mail and SMTP auth checked; either unchecked disables
    ''' them.
    ''' </summary>
    Private Sub SetSmtpAuthFieldsEnableStatus()
        If Me.CheckBoxCommEmail.Checked Then
            Me.TextBoxSmtpAuthUser.Enabled = Me.CheckBoxSmtpAuth.Checked
            Me.TextBoxSmtpAuthPass.Enabled = Me.CheckBoxSmtpAuth.Checked
        Else
            Me.TextBoxSmtpAuthUser.Enabled = False
            Me.TextBoxSmtpAuthPass.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The three enterprise fields follow CheckBoxCommRemoting directly, the same fields the save
    ''' click validates when remoting is on.
    ''' </summary>
    Private Sub SetAllPgEnterpriseServerFieldsEnableStatus()
        Me.TextBoxPgServerIpAddress.Enabled = Me.CheckBoxCommRemoting.Checked
        Me.TextBoxPgServerIpPort.Enabled = Me.CheckBoxCommRemoting.Checked
        Me.TextBoxPgClientIpPort.Enabled = Me.CheckBoxCommRemoting.Checked
    End Sub

    ''' <summary>
    ''' The two syslog fields follow CheckBoxCommSyslog, matching the fields required on save while
    ''' syslog is checked.
    ''' </summary>
    Private Sub SetAllSyslogServerFieldsEnableStatus()
        Me.TextBoxSyslogServerIpAddress.Enabled = Me.CheckBoxCommSyslog.Checked
        Me.TextBoxSyslogServerIpPort.Enabled = Me.CheckBoxCommSyslog.Checked
    End Sub

    ''' <summary>
    ''' Keeps the syslog fields' enabled state in step with the checkbox, both on user clicks and on
    ''' loading.
    ''' </summary>
    Private Sub CheckBoxCommSyslog_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxCommSyslog.CheckedChanged
        SetAllSyslogServerFieldsEnableStatus()
    End Sub

End Class
