Imports System.IO
Imports System.Reflection
Imports Microsoft.Win32
Imports Xunit

''' <summary>
''' Writes Access's keys into Mono's own registry and deletes them after each test. Every test that
''' touches the registry stays in this class, so that none of them runs in parallel with another.
''' </summary>
Public Class RegistryTests
    Implements IDisposable

    Private Const strAppPathKey As String = "Software\Microsoft\Windows\CurrentVersion\App Paths\msaccess.exe"
    ' swTrustPath names its keys after the program's title.
    Private Shared ReadOnly strTrustKey As String = "SOFTWARE\Microsoft\Office\16.0\Access\Security\Trusted Locations\" &
        GetType(Module1).GetField("strProgramTitle", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
    ''' <summary>
    ''' A GUID without hyphens gives each test its own temp folder; xUnit builds a fresh instance
    ''' per test, so the constructor and Dispose bracket each one.
    ''' </summary>
    Private ReadOnly strFolder As String = Path.Combine(Path.GetTempPath(), "swstarter" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(strFolder)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Passing False makes each delete a no-op when a test never created that key, so one
        ' Dispose serves every test.
        Registry.CurrentUser.DeleteSubKeyTree(strAppPathKey, False)
        For Each strVersion As String In {"14", "15", "16"}
            Registry.ClassesRoot.DeleteSubKeyTree("Access.Application." & strVersion, False)
        Next
        ' Indexes 0 to 2 cover both trust keys the trust test writes and the third index it checks
        ' stays absent.
        For intI As Integer = 0 To 2
            Registry.CurrentUser.DeleteSubKeyTree(strTrustKey & intI, False)
        Next
        ' Recursive, so the ADDINS and ACCWIZ folders made by PutFile go with it.
        Directory.Delete(strFolder, True)
    End Sub

    Private Sub RegisterAccess(ByVal strVersion As String)
        Using key As RegistryKey = Registry.ClassesRoot.CreateSubKey("Access.Application." & strVersion & "\shell\Open\command")
            ' The tests expect the location to come back as this executable's folder with a
            ' trailing backslash.
            key.SetValue("", """" & strFolder & "\MSACCESS.EXE"" /NOSTARTUP ""%1""")
        End Using
    End Sub

    Private Sub PutFile(ByVal strRelativePath As String)
        Dim strFile As String = Path.Combine(strFolder, strRelativePath)
        Directory.CreateDirectory(Path.GetDirectoryName(strFile))
        File.WriteAllText(strFile, "")
    End Sub

    <Fact>
    Public Sub RuntimeLocationComesFromAppPaths()
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(strAppPathKey)
            key.SetValue("", strFolder & "\MSACCESS.EXE")
        End Using

        Assert.Equal(strFolder & "\", Module1.GetLatestAccessLocation(False))
    End Sub

    <Fact>
    Public Sub LatestVersionInClassesRootIsTaken()
        ' With nothing registered, the version is "0" and the location is a message, not a path.
        Assert.Equal("0", Module1.GetLatestAccessVersionNumber())
        Assert.Equal("Access.Application.14 or 15 or 16 in ClassesRoot not present", Module1.GetLatestAccessLocation(False))

        RegisterAccess("14")
        Assert.Equal("14", Module1.GetLatestAccessVersionNumber())
        Assert.Equal(strFolder & "\", Module1.GetLatestAccessLocation(False))

        ' With 14 and 16 both registered, the higher one wins.
        RegisterAccess("16")
        Assert.Equal("16", Module1.GetLatestAccessVersionNumber())
    End Sub

    <Fact>
    Public Sub FullVersionNeedsTheWizardsOrTheAddIns()
        RegisterAccess("15")
        Assert.Equal("15", Module1.GetLatestAccessVersionNumber())
        ' Asking for the full version fails with "unavailable" until one of the two marker files
        ' exists in the folder.
        Assert.Equal("unavailable", Module1.GetLatestAccessLocation(True))

        PutFile(Path.Combine("ADDINS", "ACCOLK.DLL"))
        Assert.Equal(strFolder & "\", Module1.GetLatestAccessLocation(True))

        ' Removing ADDINS first makes this check depend on the wizard file alone.
        Directory.Delete(Path.Combine(strFolder, "ADDINS"), True)
        PutFile(Path.Combine("ACCWIZ", "ACWZTOOL.ACCDE"))
        Assert.Equal(strFolder & "\", Module1.GetLatestAccessLocation(True))
    End Sub

    <Fact>
    Public Sub TrustedFolderIsFoundWithoutAddingAKey()
        RegisterAccess("16")
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(strTrustKey & "0")
            key.SetValue("Path", "C:\Other\")
        End Using
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(strTrustKey & "1")
            key.SetValue("Path", "C:\Shows\County Fair\")
        End Using

        ' The folder matches key 1's Path with or without its trailing backslash, and a file
        ' inside it matches too.
        Assert.True(Module1.swTrustPath("C:\Shows\County Fair"))
        Assert.True(Module1.swTrustPath("C:\Shows\County Fair\"))
        Assert.True(Module1.swTrustPath("C:\Shows\County Fair\front.swkdb"))
        ' No key at the next free index proves the match was found without writing a new trusted
        ' location.
        Assert.Null(Registry.CurrentUser.OpenSubKey(strTrustKey & "2"))
    End Sub
End Class
