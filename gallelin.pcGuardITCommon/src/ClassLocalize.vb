Imports System.Windows.Forms
Imports System.Reflection
Imports System.Threading
Imports System.Globalization
Imports System.Resources


Public Class ClassLocalize

    ''' <summary>
    ''' Shared: each constructor call or LoadResource replaces both fields for every instance.
    ''' </summary>
    Public Shared ServiceResource As ResourceManager
    Public Shared ServiceCultureInfo As CultureInfo

    Public Sub New(Optional ByVal _strResName As String = "PcGuardITService.ResourcePcGuardITService")
        LoadResource(_strResName)
    End Sub

    Public Shared Sub LoadResource(ByVal _strResName As String)
        ' Looked up in the process's entry assembly, not in this library.
        ServiceResource = New ResourceManager(_strResName, Assembly.GetEntryAssembly)
        ServiceCultureInfo = Thread.CurrentThread.CurrentCulture
    End Sub

    Public Function GetLocalizedString(ByVal strKey As String) As String
        GetLocalizedString = ""

        ' Needs LoadResource to have run first; uses the thread culture captured then, not the
        ' current one.
        GetLocalizedString = ServiceResource.GetString(strKey, ServiceCultureInfo)
    End Function

End Class
