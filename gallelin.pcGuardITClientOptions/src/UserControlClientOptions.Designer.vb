Option Explicit On 
Option Strict On

Partial Class UserControlClientOptions
    Inherits gallelin.UserControlLibrary.UserControlTemplate

    Friend pcGuardItResources As System.Resources.ResourceManager
    Friend clsProperties As New gallelin.pcGuardITCommon.ClassPcGuardITProperties
    Friend bEnhancedGraphics As Boolean = True

    Public Sub New()
        InitializeComponent()
        Me.Version = Trim(System.Reflection.Assembly.GetExecutingAssembly().FullName.Split(","c)(1).Replace("Version=", ""))
        DefineLicenseRequirement()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PanelOptionsMiddlePart As System.Windows.Forms.Panel
    Friend WithEvents CheckBoxCommRemoting As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCommEmail As System.Windows.Forms.CheckBox
    Friend WithEvents TextBoxPgServerIpPort As System.Windows.Forms.TextBox
    Friend WithEvents LabelPgServerIpPort As System.Windows.Forms.Label
    Friend WithEvents TextBoxPgServerIpAddress As System.Windows.Forms.TextBox
    Friend WithEvents LabelforPgServerInformation As System.Windows.Forms.Label
    Friend WithEvents PictureBoxPgServer As System.Windows.Forms.PictureBox
    Friend WithEvents TextBoxSmtpAuthPass As System.Windows.Forms.TextBox
    Friend WithEvents LabelSmtpPass As System.Windows.Forms.Label
    Friend WithEvents TextBoxSmtpAuthUser As System.Windows.Forms.TextBox
    Friend WithEvents LabelSmtpUser As System.Windows.Forms.Label
    Friend WithEvents CheckBoxSmtpAuth As System.Windows.Forms.CheckBox
    Friend WithEvents LabelEmailFormat As System.Windows.Forms.Label
    Friend WithEvents ComboBoxMailFormat As System.Windows.Forms.ComboBox
    Friend WithEvents TextBoxSmtpServer As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxOptEmailFrom As System.Windows.Forms.TextBox
    Friend WithEvents LabelSmtpServer As System.Windows.Forms.Label
    Friend WithEvents TextBoxOptEmailTo As System.Windows.Forms.TextBox
    Friend WithEvents LabelEmailFrom As System.Windows.Forms.Label
    Friend WithEvents LabelEmailTo As System.Windows.Forms.Label
    Friend WithEvents LabelOptionsMailDescr As System.Windows.Forms.Label
    Friend WithEvents PictureBoxSmtpProperties As System.Windows.Forms.PictureBox
    Friend WithEvents TextBoxOptPass As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxOptEmail As System.Windows.Forms.TextBox
    Friend WithEvents LabelOptKeyPass As System.Windows.Forms.Label
    Friend WithEvents LabelOptKeyEmail As System.Windows.Forms.Label
    Friend WithEvents LabelOptionsKeyDescr As System.Windows.Forms.Label
    Friend WithEvents PictureBoxOptionsKeyInfo As System.Windows.Forms.PictureBox

    Friend WithEvents PictureBoxOptionsBackground As System.Windows.Forms.PictureBox
    Friend WithEvents PanelBottom As System.Windows.Forms.Panel
    Friend WithEvents LabelOptionsSave As gallelin.UserControlLibrary.ImageButton
    Friend WithEvents CheckBoxConsiderUserName As System.Windows.Forms.CheckBox
    Friend WithEvents LabelEventLogSettings As System.Windows.Forms.Label
    Friend WithEvents PictureBoxEventLogSettings As System.Windows.Forms.PictureBox

   Friend WithEvents LabelPgServerIpAddress As System.Windows.Forms.Label

 Friend WithEvents TextBoxPgClientIpPort As System.Windows.Forms.TextBox
    Friend WithEvents LabelPgClientIpPort As System.Windows.Forms.Label

    Friend WithEvents LabelSyslogServerIp As System.Windows.Forms.Label
    Friend WithEvents LabelSyslogServerPort As System.Windows.Forms.Label
    Friend WithEvents CheckBoxCommSyslog As System.Windows.Forms.CheckBox
    Friend WithEvents TextBoxSyslogServerIpAddress As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxSyslogServerIpPort As System.Windows.Forms.TextBox
    Friend WithEvents PictureBoxCommSyslogSettings As System.Windows.Forms.PictureBox
    Friend WithEvents LabelOptionsCommSyslogSettings As System.Windows.Forms.Label
    Friend WithEvents LabelTimeToSend As System.Windows.Forms.Label
    Friend WithEvents CheckBoxSendEveryDay As System.Windows.Forms.CheckBox
    Friend WithEvents LabelDaysToSend As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerTimeToSend As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBoxDummyForDateCheckboxes As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxMonday As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxTuesday As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxWednesday As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxThursday As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxFriday As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxSaturday As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxSunday As System.Windows.Forms.CheckBox
    Friend WithEvents UserControlThemesSelectorInOptions As gallelin.pcGuardITThemesSelector.UserControlThemesSelector
    Friend WithEvents PictureBoxThemeSettings As System.Windows.Forms.PictureBox
    Friend WithEvents LabelThemeSettings As System.Windows.Forms.Label
    Friend WithEvents ComboBoxMailPictureFormat As System.Windows.Forms.ComboBox
    Friend WithEvents LabelEmailPictureFormat As System.Windows.Forms.Label
    Friend WithEvents TextBoxPgClientIpAddress As System.Windows.Forms.TextBox
    Friend WithEvents LabelPgClientIpAddress As System.Windows.Forms.Label
End Class
