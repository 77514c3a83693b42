Imports System.Threading
Imports System.Windows.Threading
Imports System.Runtime.InteropServices
Imports System.Windows.Media.Animation


Public Class SplashWindow

    Dim loadingThread As System.Threading.Thread
    Dim Showboard As Storyboard
    Dim Hideboard As Storyboard
    Dim MyStory As Storyboard
    Dim xshowDelegate As ShowDelegate       'create delegate method for show
    Dim xhideDelegate As HideDelegate       'creates delegate method for hide
    Dim xstillDelegate As StillDelegate         'creates delegate method for text
    Dim xprogressBarDelegate As ProgressBarDelegate
    ''' <summary>
    ''' Field initializers run before the constructor body, so both paths and the fair name are read
    ''' from the INI file when the window is constructed.
    ''' </summary>
    Dim strConfigPath As String = CurrentPath() + "\swconfig.ini"
    Dim strMRUPath As String = CurrentPath() + "\mru.ini"
    Const strProgramTitle As String = "ShoWorks"
    Const strProductName As String = "ShoWorks 2016"
    Dim strFairName As String = GetIniSetting(strProductName, "Fair Name", strConfigPath)
    Dim strLoading As String = "Loading most recent data file"
    Dim str As String

    Public Sub New()
        InitializeComponent()

    End Sub 'New

    ''' <summary>
    ''' The delegate fields are assigned only here, and load invokes them, so this must run before
    ''' the loading thread starts.
    ''' </summary>
    Public Sub StartAnimation()

        InitializeComponent()

        xshowDelegate = AddressOf Me.showText      'gets reference to function
        xhideDelegate = AddressOf Me.hideText      'gets reference to function
        xstillDelegate = AddressOf Me.staticText
        xprogressBarDelegate = AddressOf updateProgressBar
        Showboard = DirectCast(Resources("showStoryBoard"), Storyboard)
        Hideboard = DirectCast(Resources("HideStoryBoard"), Storyboard)
        MyStory = CType(Resources("BlendingImages"), Storyboard)

        Me.BeginStoryboard(MyStory)
    End Sub

    Private Sub Window_Loaded(sender As Object, e As System.Windows.RoutedEventArgs)
        ' InStr matches substrings case-sensitively, so any argument containing "/debug" also
        ' counts.
        Dim cmd = Command()
        'before code to start DB add code to bring up about box
        If InStr(cmd, "/companion") > 0 Or InStr(cmd, "/debug") > 0 Then
            StartShoWorks()
            Me.Close()
        ElseIf InStr(cmd, "/info") > 0 Then
            My.Forms.AboutBox1.ShowDialog()
            Me.Close()
        Else
            ' load runs off the UI thread, so every control change must go through
            ' Dispatcher.Invoke.
            loadingThread = New System.Threading.Thread(New ThreadStart(AddressOf load))
            loadingThread.Start()
            txtVersion.Text = "version " + GetIniSetting(strProductName, "Version", strConfigPath)
            txtVersionDate.Text = GetIniSetting(strProductName, "Version Date", strConfigPath)
        End If
    End Sub

    Private Sub load()

        ' Invoke blocks until the UI thread has run the delegate, so the sleeps between calls set
        ' the animation's pace.
        Dispatcher.Invoke(xshowDelegate, "Registered to: " + GetIniSetting(strProductName, "Fair Name", strConfigPath))   'gives invoke the routine
        'Call up Show Delegate routine to show text in progress bar
        For i As Integer = 1 To 30
            ' 30 steps of 30 ms fill the bar to 30 in about 0.9 s before the launch.
            Thread.Sleep(30)
            Dispatcher.Invoke(xprogressBarDelegate, i)
        Next

        Thread.Sleep(100)
        Dispatcher.Invoke(xhideDelegate)                              'Hide the message when the startShoWorks is launched
        ' This launch runs on the loading thread, so the bar stays at 30 until it returns, then
        ' jumps to 41.
        StartShoWorks()                                           'Start ShoWorks in a shell

        'Update the progress bar after showorks starts
        For i As Integer = 41 To 50
            Thread.Sleep(50)
            Dispatcher.Invoke(xprogressBarDelegate, i)
        Next

        Dispatcher.Invoke(xshowDelegate, "© Meldaren Inc.   All rights reserved.")
        Thread.Sleep(200)                            'wait
        For i As Integer = 51 To 70                 'Make the progress bar move a little faster
            Thread.Sleep(50)
            Dispatcher.Invoke(xprogressBarDelegate, i)
        Next

        Dispatcher.Invoke(xhideDelegate)
        ' This matches the 0.2 s fade of HideStoryBoard, so the next text appears only after the
        ' old one has faded out.
        Thread.Sleep(200)
        Dispatcher.Invoke(xshowDelegate, "Starting ShoWorks...")

        For i As Integer = 70 To 90                     'Update progress bar faster to reflect the opening window
            Thread.Sleep(10)
            Dispatcher.Invoke(xprogressBarDelegate, i)
        Next

        str = ""
        Dispatcher.Invoke(xhideDelegate)
        Thread.Sleep(800)

        Dispatcher.Invoke(xprogressBarDelegate, 100)    'Update progress bar
        ' This ends the UI thread's dispatcher loop and closes the splash, so it must come after
        ' the last UI update.
        Dispatcher.InvokeShutdown()  'when everything closes

    End Sub
    Private Sub showText(txt As String)
        txtLoading.Text = txt
        Me.BeginStoryboard(Showboard)

    End Sub
    Private Sub hideText()              'Hides the progress text
        Me.BeginStoryboard(Hideboard)
    End Sub
    Private Sub staticText(txt As String)
        Me.txtLoading.Text = txt
    End Sub

    Private Sub updateProgressBar(intPercent As Integer) 'update the  progress bar on the splash screen form
        Me.ProgressBar1.Value = intPercent              'sets value for progress Bar in Splash Screen Form
    End Sub

    ''' <summary>
    ''' The ANSI entry point marshals strings as ANSI, and the 1024-char buffer limits a value to
    ''' 1023 chars.
    ''' </summary>
    Private Declare Function GetPrivateProfileString Lib "kernel32.dll" _
    Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, _
     ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, _
     ByVal lpFileName As String) As Integer

    Public Shared Function GetIniSetting( _
       ByVal sHeading As String, _
       ByVal sKey As String, _
       ByVal sINIFileName As String) _
       As String

        ' Return a string containing a parameter from an INI file.

        ' Inputs:
        '    sHeading: Name of INI file's section that contains
        '       the line to read (e.g., "[Form-Contact]")
        '    sKey: Text to the left of the equal sign
        '    sINIFileName: The full path to the INI file, or a
        '       reference to a file in the Windows directory.
        ' Return value: Value of key to the right of the '='
        '    sign, or "Error: Key or Value Not Found." if the key is missing

        Dim sBuffer As String = Space(1024)
        Dim nBufferSize As Integer = 1024
        Dim nCharsCopied As Integer
        Dim s As String
        Dim nDualSpaceLoc As Integer

        On Error GoTo GetIniSetting_Err

        ' Retrieve the value using an API function call.
        ' Add plenty of whitespace to the buffer. It is ignored
        ' if not needed.

        Dim strDefault As String = "Error: Key or Value Not Found."

        ' A missing key or file copies strDefault into the buffer, so callers get that text rather
        ' than an empty string.
        nCharsCopied = GetPrivateProfileString(sHeading, sKey, _
           strDefault, sBuffer, nBufferSize, sINIFileName)

        ' Strip the trailing whitespace of the buffer, then the
        ' terminating character in front of it.

        nDualSpaceLoc = InStrRev(Trim(sBuffer), " ")

        ' The API writes the value and a terminating null into the space-filled buffer. For "2016"
        ' the buffer is "2016", a null and 1019 spaces. This loop removes the spaces, and the next
        ' line removes the null.
        While InStrRev(sBuffer, " ") = Len(sBuffer)
            sBuffer = Mid(sBuffer, 1, Len(sBuffer) - 1)
        End While
        sBuffer = Mid(sBuffer, 1, Len(sBuffer) - 1)
        s = sBuffer

GetIniSetting_Exit:
        GetIniSetting = s
        Exit Function

GetIniSetting_Err:
        GetIniSetting = ""
        Err.Raise(Err.Number, , "Error form Fucntions.GetIniSettings " & Err.Description)

    End Function

    Public Shared Function PutINISetting(ByVal sHeading As String, ByVal sKey As String, _
ByVal sSetting As String, ByVal sINIFileName As String) As Boolean

        ' Write a setting to an INI file.

        ' Inputs:
        '    sHeading: Name of INI file's section that contains
        '       the line to write (e.g., "[Form-Contact]")
        '    sKey: Text to the left of the equal sign
        '    sSetting: String to be assigned to the key
        '    sINIFileName: The full path to the INI file, or a
        '       reference to a file in the Windows directory.
        ' Return value: Always True

        Dim lRetVal As Long

        lRetVal = WritePrivateProfileString(sHeading, sKey, _
           sSetting, sINIFileName)
        Return True

    End Function

#Region "Delegates"
    Private Delegate Sub HideDelegate()
    Private Delegate Sub ShowDelegate(txt As String)
    Private Delegate Sub StillDelegate(txt As String)
    Private Delegate Sub ProgressBarDelegate(i As Integer)
    Private Delegate Sub HideWindow()
    Private Delegate Sub ShowWindow()
    Private Delegate Sub CloseWindow()
#End Region  'End of Delegates

End Class
