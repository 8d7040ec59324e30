' Stand-in for the Windows installer host, which runs an assembly's installer classes as custom
' actions. Mono's installutil hands the installers no Context and calls Install for /u as well, so
' it cannot run them. Usage: InstallerHost.exe [/u] [/Name=value ...] assembly.dll
' Each class marked RunInstaller(True) gets a Context with the /Name=value parameters, then Install
' (or, with /u, Uninstall) is called.
Imports System.Collections
Imports System.ComponentModel
Imports System.Configuration.Install
Imports System.Reflection

Module ModuleInstallerHost

    Function Main(ByVal astrArgs() As String) As Integer
        Dim bUninstall As Boolean = astrArgs.Contains("/u")
        Dim astrParameters() As String = astrArgs.Where(Function(a) a.StartsWith("/") AndAlso a.Contains("=")).ToArray()
        Dim asm As Assembly = Assembly.LoadFrom(astrArgs.Last())
        For Each t As Type In asm.GetTypes()
            Dim attr As RunInstallerAttribute = CType(Attribute.GetCustomAttribute(t, GetType(RunInstallerAttribute)), RunInstallerAttribute)
            If t.IsSubclassOf(GetType(Installer)) AndAlso attr IsNot Nothing AndAlso attr.RunInstaller Then
                Dim inst As Installer = CType(Activator.CreateInstance(t), Installer)
                ' Filled here, since Mono's InstallContext keeps the slash in the names and lowers the values.
                inst.Context = New InstallContext
                For Each strParameter As String In astrParameters
                    inst.Context.Parameters(strParameter.Substring(1, strParameter.IndexOf("="c) - 1)) = strParameter.Substring(strParameter.IndexOf("="c) + 1)
                Next
                Console.WriteLine(If(bUninstall, "Uninstall ", "Install ") & t.FullName)
                If bUninstall Then
                    inst.Uninstall(New Hashtable)
                Else
                    inst.Install(New Hashtable)
                End If
            End If
        Next
        Return 0
    End Function

End Module
