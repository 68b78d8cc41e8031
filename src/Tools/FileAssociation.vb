' Registers the .wdp extension under HKEY_CLASSES_ROOT so the shell opens those files with this
' executable and shows its icon. RegisterWebDoctorFiles calls the helpers in an order they depend
' on. SetFileType maps the extension to a file type name, SetFileDescription creates that type's
' key, AddAction creates Shell\verb under it, SetExtensionCommandLine writes that verb's Command
' value, and SetDefaultIcon adds DefaultIcon. Most helpers open existing keys with OpenSubKey,
' which returns Nothing for a missing key, so calling them before the earlier steps ends in an
' exception.
Imports System
Imports Microsoft.Win32
Imports System.Windows.Forms

Namespace Tools
Public Class FileAssociation

    Public Shared Sub RegisterWebDoctorFiles()
        ' Any registry failure is caught and ignored here, so registration can stop partway
        ' without the caller learning of it.
        Try
            SetFileType(".wdp", "WDPFile")
            SetFileDescription("WDPFile", "WebDoctor Project")
            AddAction("WDPFile", "Run", "&Run with WebDoctor.Net")
            ' Quoting both the executable path and %1 keeps paths with spaces as single arguments;
            ' the shell replaces %1 with the opened file's path.
            Dim cl As String = """" & Application.ExecutablePath & """ ""%1"""
            SetExtensionCommandLine("Run", "WDPFile", cl)
            ' The ",1" suffix selects the icon at index 1 among the executable's icon resources.
            Dim iconpath As String = Application.ExecutablePath & ",1"
            SetDefaultIcon("WDPFile", iconpath)
        Catch ex As Exception
        End Try
    End Sub

    Public Shared Sub SetFileType(ByVal [extension] As String, ByVal FileType As String)
        Dim key As RegistryKey = Registry.ClassesRoot
        Dim subKey As RegistryKey = key.CreateSubKey([extension])
        subKey.SetValue("", FileType)
        subKey.Close()
    End Sub

    Public Shared Sub SetFileDescription(ByVal FileType As String, ByVal Description As String)
        Dim key As RegistryKey = Registry.ClassesRoot
        Dim subKey As RegistryKey = key.CreateSubKey(FileType)
        subKey.SetValue("", Description)
        subKey.Close()
    End Sub

    Public Shared Sub AddAction(ByVal FileType As String, ByVal Verb As String, ByVal ActionDescription As String)
        Dim key As RegistryKey = Registry.ClassesRoot
        ' The type key is opened writable because CreateSubKey has to add Shell beneath it.
        Dim subKey As RegistryKey = key.OpenSubKey(FileType, True).CreateSubKey("Shell").CreateSubKey(Verb)
        subKey.SetValue("", ActionDescription)
        subKey.Close()
    End Sub

    Public Shared Sub SetExtensionCommandLine(ByVal Command As String, ByVal FileType As String, ByVal CommandLine As String, Optional ByVal Name As String = "")
        Dim key As RegistryKey = Registry.ClassesRoot
        ' Only the verb key needs write access, because Command is created under it; an empty Name
        ' writes the key's default value.
        Dim subKey As RegistryKey = key.OpenSubKey(FileType).OpenSubKey("Shell").OpenSubKey(Command, True).CreateSubKey("Command")
        subKey.SetValue(Name, CommandLine)
        subKey.Close()
    End Sub

    Public Shared Sub SetDefaultAction(ByVal FileType As String, ByVal Verb As String)
        Dim key As RegistryKey = Registry.ClassesRoot
        ' The default value of Shell names the verb the shell runs when the file is opened without
        ' choosing an action.
        Dim subKey As RegistryKey = key.OpenSubKey(FileType).OpenSubKey("Shell", True)
        subKey.SetValue("", Verb)
        subKey.Close()
    End Sub

    Public Shared Sub SetDefaultIcon(ByVal FileType As String, ByVal Icon As String)
        Dim key As RegistryKey = Registry.ClassesRoot
        Dim subKey As RegistryKey = key.OpenSubKey(FileType, True).CreateSubKey("DefaultIcon")
        subKey.SetValue("", Icon)
        subKey.Close()
    End Sub

End Class
End Namespace
