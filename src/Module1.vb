Imports System.Text
Imports swstarter.SplashWindow
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.Windows
Imports System.Windows.Forms

''' <summary>
''' Module-level helpers that launch the Access data file with the right command-line switches, keep
''' a nine-slot most-recently-used list in an INI file, register the program folder as an Access
''' trusted location, encode and decode service-plan dates, and build a five-character machine code
''' from BIOS and drive data.
''' </summary>
Module Module1

    Private Const strProgramTitle As String = "ShoWorks"
    ''' <summary>
    ''' Used as the INI section name for every setting read or written in both INI files, so
    ''' changing it orphans existing settings.
    ''' </summary>
    Private Const strProductName As String = "ShoWorks 2016"

    Private Declare Function GetVolumeInformation Lib "kernel32.dll" _
                            Alias "GetVolumeInformationA" _
                            (ByVal lpRootPathName As String, _
                             ByVal lpVolumeNameBuffer As String, _
                             ByVal nVolumeNameSize As Long, _
                             ByVal lpVolumeSerialNumber As Long, _
                             ByVal lpMaximumComponentLength As Long, _
                             ByVal lpFileSystemFlags As Long, _
                             ByVal lpFileSystemNameBuffer As String, _
                             ByVal nFileSystemNameSize As Long _
                            ) As Long

    Private Declare Function api_GetDiskFreeSpace Lib "Kernel32" _
                            Alias "GetDiskFreeSpaceA" _
                            (ByVal lpRootPathName As String, _
                             ByVal lpSectorsPerCluster As Long, _
                             ByVal lpBytesPerSector As Long, _
                             ByVal lpNumberOfFreeClusters As Long, _
                             ByVal lpTotalNumberOfClusters As Long _
                            ) As Long

    Private Declare Function api_GetComputerName Lib "Kernel32" _
                            Alias "GetComputerNameA" _
                            (ByVal lpBuffer As String, _
                             ByVal nSize As Long _
                            ) As Long

    ''' <summary>
    ''' Fills the caller's StringBuilder up to nSize characters and returns the count copied; when
    ''' the key is missing the buffer receives lpDefault instead.
    ''' </summary>
    Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As System.Text.StringBuilder, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Long

    ''' <summary>
    ''' Evaluated once at module initialization; CurrentPath returns the folder without a trailing
    ''' backslash, hence the leading backslash here.
    ''' </summary>
    Private strConfigPath As String = CurrentPath() & "\swconfig.ini"
    ''' <summary>
    ''' The MRU list lives in its own INI file, under keys "Item 1" through "Item 9" of the product
    ''' section.
    ''' </summary>
    Private strMRUPath As String = CurrentPath() & "\mru.ini"

    ''' <summary>
    ''' ShowDialog blocks until the splash window closes, so the process stays alive only as long as
    ''' that window does.
    ''' </summary>
    <STAThread()> Public Sub Main()

        Dim frmSplash As New SplashWindow
        frmSplash.StartAnimation()
        frmSplash.ShowDialog()

    End Sub

    ''' <summary>
    ''' Reads the command line, records a double-clicked file, then shells Access on the fixed data
    ''' file in the program folder; in debug mode it only reports the command it would run.
    ''' </summary>
    Public Sub StartShoWorks()

        Dim strKeyName As String = "Item 1" ' Setting to be read.
        Dim strRootKeyName As String = "Program Directory" ' Name of root path setting.
        Dim strDirectory As String
        Dim strDataFile As String = "\ShoWorks 2016.swkdb"
        Dim blnDebug As Boolean
        Dim blnPresentationClicked As Boolean
        Dim blnCompanion As Boolean

        Try
            ' Bytes divided by 2^30 gives GiB, and CLng rounds before the compare, so 4.4 GiB
            ' becomes 4 and warns while 4.6 GiB becomes 5 and does not.
            If CLng(My.Computer.Info.TotalPhysicalMemory / 1073741824) < 4.3 Then
                ' Setting "Ignore Low Memory" to exactly "Yes" in the config INI suppresses the
                ' warning; any other value, including missing, shows it.
                If GetIniSetting(strProductName, "Ignore Low Memory", strConfigPath) <> "Yes" Then
                    TopmostMessageBox.Show("You do not have the minimum amount of available memory (RAM) to run ShoWorks in a stable setting." & vbCrLf & vbCrLf & "The amount of available memory (not hard disk space, but 'RAM') on this machine is " & String.Format("{0:n2}", (My.Computer.Info.TotalPhysicalMemory / 1073741824)) & " GB and the mimimum requirement is 8.0 GB." & vbCrLf & vbCrLf & "You may continue to run ShoWorks however in order to prevent instability (such as program errors when creating or editing custom reports), it is advised that you contact your computer manufacturer for instructions on how to increase the amount of installed memory (RAM) on this computer, OR visit www.vendor.example then 'Support', then 'Help Articles' and see Article Q117044 for temporary work-arounds." & vbCrLf & vbCrLf & "IMPORTANT! If you do not understand why you are seeing this message, see the ShoWorks 'Support' 'Help Article' Q117044 located at www.vendor.example" & vbCrLf & vbCrLf & "Click 'OK' to continue.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If

            End If

            Dim strPath As String = CurrentPath()

            Dim strMRU As String
            Dim intLength As Integer
            Dim RunString As String

            ' Command() returns the raw argument text, quotes included, exactly as the shell
            ' passed it.
            Dim strCommand As String = Command()

            intLength = Len(strCommand)

            If intLength > 0 Then
                ' Any argument containing "debug" takes this branch, so the file-handling branch
                ' below runs only for non-debug arguments.
                If InStr(strCommand, "debug") > 0 Then
                    blnDebug = True
                Else
                    ' Item 1 is the last data file recorded, used below to tell whether a
                    ' different file is being opened.
                    strMRU = GetIniSetting(strProductName, strKeyName, strMRUPath)
                    If blnDebug Then TopmostMessageBox.Show("The registry formerly read:" & strMRU, MessageBoxButtons.OK, MessageBoxIcon.Information)


                    If blnDebug Then TopmostMessageBox.Show("You double-clicked on:" & strCommand, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    If InStr(strCommand, Chr(34)) <> 0 Then
                        ' Windows quotes paths containing spaces; the quotes must go before
                        ' GetLongPathName, which walks the path one backslash at a time.
                        strCommand = strCommand.Replace(Chr(34), "")
                        If blnDebug Then TopmostMessageBox.Show("The quotes were replaced on the value to give:" & strCommand, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                    ' A path that cannot be resolved comes back as "", which then fails the
                    ' extension test and is skipped by the MRU update.
                    strCommand = GetLongPathName(strCommand)

                    If blnDebug Then TopmostMessageBox.Show("The long file name path is:" & strCommand, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ' A preset file only sets a flag and stores its path for the launched program;
                    ' it never enters the MRU list.
                    If Right(strCommand, 5) = ".swpf" Then
                        blnPresentationClicked = True
                        PutINISetting(strProductName, "Preset File Path", strCommand, strConfigPath)
                        If blnDebug Then TopmostMessageBox.Show("You double-clicked on a Preset file with the path '" & strCommand & "'", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        ' The lock-file check runs only when the requested file differs from the
                        ' last one recorded.
                        If strMRU <> strCommand Then
                            If blnDebug Then TopmostMessageBox.Show("You are attempting to open a different file.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            ' Drops the six characters ".swkdb" from the data file name and
                            ' appends ".laccdb", giving the Access lock file next to the data
                            ' file.
                            Dim strLocking As String = strPath & Mid(strDataFile, 1, Len(strDataFile) - 6) & ".laccdb"

                            If System.IO.File.Exists(strLocking) Then
                                'locking file still exists
                                If blnDebug Then TopmostMessageBox.Show("ShoWorks appears to be running.  Attempting to remove locking file.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Try
                                    ' Deleting fails while the lock is held by a running instance,
                                    ' which is how an open data file is detected; the sub then
                                    ' exits without launching.
                                    Kill(strLocking)
                                Catch ex As Exception
                                    TopmostMessageBox.Show("ShoWorks is already running with a data file different than you are attempting to open." & vbCr & vbCr & "Though you can run multiple instances of ShoWorks at the same time, you can only have" & vbCr & "one data file open at the same time." & vbCr & vbCr & "Please exit ShoWorks before attempting to open a different data file.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                    Exit Sub
                                End Try
                            End If

                        End If

                        ' Moves the file to the top of the MRU list; the re-read below shows the
                        ' result only in debug messages.
                        If strCommand <> "" Then PutRecentFiles(strCommand)
                        strMRU = GetIniSetting(strProductName, strKeyName, strMRUPath)

                        If blnDebug Then TopmostMessageBox.Show("The registry now reads:" & strMRU, MessageBoxButtons.OK, MessageBoxIcon.Information)

                    End If
                End If
            Else
                If blnDebug Then TopmostMessageBox.Show("normal mode, path to Access is: " & GetLatestAccessLocation(True), MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

            ' Re-read because strCommand may have been stripped of quotes and expanded above; the
            ' companion test needs the raw text.
            strCommand = Command()
            ' Passing True makes the function return "unavailable" when neither full-version
            ' marker file is found in the Access folder.
            strDirectory = GetLatestAccessLocation(True)
            If InStr(strCommand, "companion") > 0 Then
                ' Companion mode is refused without a full install; the normal path below accepts
                ' any Access location, including the runtime.
                If strDirectory = "unavailable" Then
                    TopmostMessageBox.Show("A licensed full version of Microsoft Access 2010/2013/2016 is needed to run ShoWorks in the Access Companion mode and was not found on this machine." & vbCr & vbCr & "To avoid this message, start ShoWorks from the regular icon named 'ShoWorks 2016' found in your Windows Start menu or on the Desktop.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                Else
                    strDirectory &= "MSACCESS.EXE"
                    blnCompanion = True
                    If blnDebug Then TopmostMessageBox.Show("You are running in Companion mode", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                ' The location ends in a backslash, so the executable name is appended directly.
                strDirectory = GetLatestAccessLocation(False) & "MSACCESS.EXE"
            End If
            ' A preset launch wins over companion mode; in all three cases the file opened is the
            ' fixed data file in the program folder, not the file that was double-clicked.
            If blnPresentationClicked Then
                RunString = """" & strDirectory & """" & " " & """" & strPath & strDataFile & """" & " /runtime /cmd preset"
            Else
                If blnCompanion Then
                    RunString = """" & strDirectory & """" & " " & """" & strPath & strDataFile & """" & " /cmd companion"
                Else
                    RunString = """" & strDirectory & """" & " " & """" & strPath & strDataFile & """" & " /runtime"
                End If
            End If

            ' Debug mode still writes the trusted-location key through swTrustPath inside the
            ' message, but exits before Shell.
            If blnDebug Then
                TopmostMessageBox.Show("Trusted location '" & strPath & "' set=" & swTrustPath(strPath), MessageBoxButtons.OK, MessageBoxIcon.Information)
                TopmostMessageBox.Show("The following path would be ran:" & RunString, MessageBoxButtons.OK, MessageBoxIcon.Information)
                System.Diagnostics.Debug.WriteLine("The following path would be ran:" & RunString)
                Exit Sub
            Else
                ' The folder is registered before launch so the entry is in place when Access
                ' opens the data file; its result is ignored here.
                swTrustPath(strPath)
                Interaction.Shell(RunString, AppWinStyle.NormalFocus)
            End If
        Catch e As Exception
            Dim strText As String = ""
            ' Err().Number is the classic VB error number derived from the caught exception, e.g.
            ' 91 for a null object reference and 53 for a missing file.
            Select Case Err().Number
                Case 91
                    TopmostMessageBox.Show("ShoWorks could not find the registry value to run the program correctly." _
                        & vbCr & vbCr & "You should try to reinstall ShoWorks, making sure that you have administrative permissions on this computer to do so.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Case 5
                    TopmostMessageBox.Show("ShoWorks does not have permission to run the program correctly." _
                       & vbCr & vbCr & "This is probably due to not having the proper administrative permissions on this computer to do so (such as allowing for registry changes)." _
                       & vbCr & vbCr & "You must be logged on this computer with administrative (owner) rights" _
                       & vbCr & "to run ShoWorks.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Case 53
                    TopmostMessageBox.Show("ShoWorks could not find the needed files to run the program." _
                       & vbCr & vbCr & "You should try to reinstall ShoWorks, making sure that you have administrative permissions on this computer to do so.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Case 70
                    TopmostMessageBox.Show("ShoWorks is already running with a data file different than you are attempting to open." _
                       & vbCr & vbCr & "Though you can run multiple instances of ShoWorks at the same time, you can only have one data file open at the same time." _
                      & vbCr & vbCr & "Please exit ShoWorks before attempting to open a different data file.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case 76
                    TopmostMessageBox.Show("The files needed for ShoWorks were not found." _
                      & vbCr & vbCr & "You should try to reinstall ShoWorks.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Case Else
                    TopmostMessageBox.Show("Error occurred:" & Err().Number & vbCr & vbCr & Err().Description & vbCr & vbCr & "You should try to reinstall ShoWorks, making sure that you have administrative permissions on this computer to do so." _
                           & vbCr & vbCr & "You may also be running version of Microsoft Windows that is unsupported by ShoWorks", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Select
        End Try
    End Sub
    ''' <summary>
    ''' Returns the command-line argument when it ends in ".fair", otherwise MRU Item 1; a quoted
    ''' argument ends in a quote, so it falls through to the MRU value.
    ''' </summary>
    Public Function GetCurrentDataFile() As String
        Dim length As Integer
        Dim strCommand As String = Command()
        GetCurrentDataFile = ""

        length = Len(strCommand)
        If length > 0 Then
            If Right(strCommand, 5) = ".fair" Then
                GetCurrentDataFile = strCommand
            End If
        End If
        ' Also used when there is no argument at all.
        If GetCurrentDataFile = "" Then GetCurrentDataFile = GetIniSetting(strProductName, "Item 1", strMRUPath)

        Return GetCurrentDataFile
    End Function
    ''' <summary>
    ''' Resolves each 8.3 component with Dir, which returns the long name of the last component of
    ''' its argument; any component that does not exist makes the result "".
    ''' </summary>
    Public Function GetLongPathName(ByVal sShortName As String) As String
        Dim sTemp As String

        Dim iSlashPos As Integer
        Dim sFileName As String
        Try
            'process the string passed in, appending each long folder name to sTemp
            'until every part of the short path has been resolved.
            If Len(sShortName) < 1 Then
                GetLongPathName = ""
                Exit Function
            End If
            ' Normalizing to exactly one trailing backslash makes every component, the last
            ' included, end at a backslash the loop can find.
            If Right(sShortName, 1) = "\" Then sShortName = Strings.Left(sShortName, Len(sShortName) - 1)
            sShortName = sShortName & "\"
            ' Starting the search at position 4 skips the drive root, e.g. "C:\" in
            ' "C:\PROGRA~1\APP\", so the first prefix tested is "C:\PROGRA~1".
            iSlashPos = InStr(4, sShortName, "\")
            Do Until iSlashPos = 0

                ' Hidden and system attributes are included so such folders on the path still
                ' resolve; for "C:\PROGRA~1\APP\X.DB", three prefixes are looked up in turn.
                sFileName = Dir(Strings.Left(sShortName, iSlashPos - 1), FileAttribute.Directory + FileAttribute.Hidden + FileAttribute.System)
                If sFileName = "" Then
                    GetLongPathName = ""
                    Exit Function
                Else
                    sTemp = sTemp & "\" & sFileName
                End If
                iSlashPos = InStr(iSlashPos + 1, sShortName, "\")
            Loop
            ' The drive letter and colon are kept from the input, and sTemp already begins with a
            ' backslash.
            GetLongPathName = Strings.Left(sShortName, 2) & sTemp

        Catch e As Exception
            ' The partial result between bars helps show which component failed before the empty
            ' result is returned.
            TopmostMessageBox.Show("Error occurred in getting path Name:" & Err().Number & vbCr & vbCr & Err().Description & vbCr & vbCr & "|" & sTemp & "|", MessageBoxButtons.OK, MessageBoxIcon.Information)

            GetLongPathName = ""
        End Try
    End Function
    ''' <summary>
    ''' Pushes strCurrentFile into Item 1 and shifts older entries down one slot, stopping where the
    ''' file previously appeared so it is not listed twice; entries past Item 9 fall off.
    ''' </summary>
    Public Function PutRecentFiles(ByVal strCurrentFile As String) As Boolean
        Dim intI As Integer
        Dim strInsert As String
        Dim strHold As String

        intI = 1
        Do While intI <= 9
            ' Slots that are missing or empty are skipped without ending the loop.
            If RegistryMRUExists(intI) Then  ' exists

                ' strHold carries the value displaced from the slot just overwritten, which is the
                ' value the next slot must receive.
                If strHold = "" Then
                    strInsert = GetIniSetting(strProductName, "Item " & intI, strMRUPath)
                Else
                    strInsert = strHold

                End If

                ' Stopping here leaves the current file's old slot already overwritten by the
                ' entry above it: A,B,C with B opened becomes B,A,C.
                If strInsert = strCurrentFile Then ' it already exists before this current file

                    Exit Do
                Else ' data file doesn't match current one
                    ' Saving the next slot before overwriting it chains the shift: A,B,C with D
                    ' opened writes Item 2=A, Item 3=B, Item 4=C, then Item 1=D.
                    If RegistryMRUExists(intI + 1) Then ' exist second option
                        'hold it before we over-write it
                        strHold = GetIniSetting(strProductName, "Item " & intI + 1, strMRUPath)
                        PutINISetting(strProductName, "Item " & intI + 1, strInsert, strMRUPath)
                    Else
                        ' Item 9's value is only dropped when the list is full, since no Item 10
                        ' is ever written.
                        If intI + 1 < 10 Then
                            If strInsert <> strCurrentFile Then PutINISetting(strProductName, "Item " & intI + 1, strInsert, strMRUPath)
                        End If
                        Exit Do
                    End If
                End If

            End If
            intI = intI + 1
        Loop

        ' Always written last, whether the loop shifted anything or stopped early.
        PutINISetting(strProductName, "Item 1", strCurrentFile, strMRUPath)

    End Function
    ''' <summary>
    ''' A slot counts as present unless the INI read returns the not-found text or an empty string.
    ''' </summary>
    Public Function RegistryMRUExists(ByVal intItem As Integer) As Boolean

        Dim strMRU As String = GetIniSetting(strProductName, "Item " & intItem, strMRUPath)
        If strMRU = "Error: Key or Value Not Found." Or strMRU = "" Then
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Any error while decoding, such as non-numeric text, returns a fixed sentinel date instead of
    ''' raising.
    ''' </summary>
    Public Function GetServicePlanBeginDate(ByVal strServicePlanNumber As String) As Date
        Dim dteDate As Date
        On Error GoTo L0:
        dteDate = DecryptServicePlanNumberToDate(strServicePlanNumber)
        GetServicePlanBeginDate = dteDate
        Exit Function
L0:
        GetServicePlanBeginDate = CDate("01/01/1900")
        Exit Function
    End Function

    ''' <summary>
    ''' The plan runs 365 days from the decoded date; decoding errors propagate to the caller.
    ''' </summary>
    Public Function GetServicePlanEndDate(ByVal strServicePlanNumber As String) As Date
        Dim dteServicePlan As Date = DecryptServicePlanNumberToDate(strServicePlanNumber)
        Return dteServicePlan.AddDays(365)
    End Function
    Public Function GetServicePlanDaysLeft(ByVal strServicePlanNumber As String) As Integer
        On Error GoTo L0:
        Dim dte As Date = GetServicePlanEndDate(strServicePlanNumber)
        ' The +1 counts today: an end date 10 days from now gives 11, and a past end date gives
        ' zero or less.
        GetServicePlanDaysLeft = DateDiff(DateInterval.Day, Now, dte) + 1
        Exit Function
L0:
        ' Errors, including those raised by GetServicePlanEndDate, give 0 days.
        GetServicePlanDaysLeft = 0
        Exit Function
    End Function
    ''' <summary>
    ''' Classifies the decoded date: "Invalid" at or before the lower bound or more than 60 days
    ''' ahead, "Expired" at or before 365 days ago, otherwise "About" or "Current".
    ''' </summary>
    Public Function ServicePlanNumberStatus(ByVal strServicePlanNumber As String) As String
        On Error GoTo L0:
        Dim dblExpires As Date = DecryptServicePlanNumberToDate(strServicePlanNumber)
        If dblExpires > CDate("01/01/1998") And dblExpires <= (Now.AddDays(60)) Then
            If dblExpires > (Now.AddDays(-365)) Then
                ' Within the window every date earlier than Now plus 60 days returns "About".
                If (Now.AddDays(60)) > dblExpires Then
                    Return "About"
                Else
                    Return "Current"
                End If

            Else ' expired by years
                Return "Expired"
            End If
        Else ' invalid dates
            Return "Invalid"
        End If
        Exit Function
L0:


        'will reach here only if the encrypted string was played with


        Return "Invalid"

    End Function
    ''' <summary>
    ''' Produces one random digit, then the OLE date plus 1400 with its first digit dropped,
    ''' reversed.
    ''' </summary>
    Public Function EncryptDateToServicePlanNumber(ByVal dteDate As Date) As String
        Dim strServicePlanNumber As String
        Dim dblDate As Double
        dblDate = dteDate.ToOADate
        ' For an OLE date of 42000: 42000+1400 = 43400, text "43400", Mid from 2 gives "3400".
        strServicePlanNumber = Mid$(CStr(dblDate + 1400), 2)

        ' "3400" reversed gives "0043"; with random digit 7 the result is "70043".
        strServicePlanNumber = ReverseString(strServicePlanNumber)

        Randomize()
        Dim i As Integer
        ' Rnd is in [0,1), so 9*Rnd+1 truncated is a digit from 1 to 9, which decoding discards.
        i = CInt(Int((9 * Rnd()) + 1))
        EncryptDateToServicePlanNumber = i & strServicePlanNumber
    End Function
    ''' <summary>
    ''' Reverses the encoding steps; the restored leading digit is always "4", so the number
    ''' round-trips only when the dropped digit was 4.
    ''' </summary>
    Public Function DecryptServicePlanNumberToDate(ByVal strServicePlanNumber As String) As Date
        Dim strDecrypt As String = Mid(strServicePlanNumber, 2)
        strDecrypt = ReverseString(strDecrypt)
        strDecrypt = "4" & strDecrypt
        ' Tracing "70043": drop first digit "0043", reverse "3400", prefix "43400", minus 1400
        ' gives 42000; the CLng text conversion raises on non-numeric input.
        Dim intDecrypt As Integer = CLng(strDecrypt) - 1400
        Return swCDate(intDecrypt)
    End Function

    ''' <summary>
    ''' Builds the reversal one character at a time from the end; the final Trim also removes
    ''' leading and trailing spaces from the result.
    ''' </summary>
    Public Function ReverseString(ByVal strString As String) As String
        Dim intI As Integer
        ReverseString = ""
        intI = Len(strString)
        Do While intI <> 0
            ReverseString = ReverseString & Mid(strString, intI, 1)
            intI = intI - 1
        Loop
        ReverseString = Trim(ReverseString)


    End Function
    Private Function swCDate(ByVal dbl As Double) As Date

        Dim dateBase As Date = #1/14/2004#
        Dim addback As Double = 38000
        ' A value equal to addback returns the base date itself; 42000 gives the base date plus
        ' 4000 days.
        Dim dblNow As Date = dateBase.AddDays(dbl - addback)
        Return dblNow
    End Function

    ''' <summary>
    ''' Concatenates the first three letters of the BIOS hash and the first two of the drive hash
    ''' into a five-character code.
    ''' </summary>
    Public Function GetSystemCode() As String
        Dim strBiosHash As String = HashAllInto6UpperCaseLetters(apiGetBiosInfo())
        Dim strDriveHash As String = HashAllInto6UpperCaseLetters(apiGetHDSerial())
        strBiosHash = Strings.Left(strBiosHash, 3)
        strDriveHash = Strings.Left(strDriveHash, 2)
        Return strBiosHash & strDriveHash

    End Function

    ''' <summary>
    ''' Returns six characters taken from the digits of the WMI BIOS fields, followed by those
    ''' fields themselves, or six X characters when WMI fails.
    ''' </summary>
    Public Function apiGetBiosInfo() As String

        Dim strObjWMI As Object       ' WMI Object
        Dim strObjBios As Object      ' BIOS Object
        Dim BIOS As Object            ' BIOS Object
        Dim strComputer As String     ' Computer to inspect
        Dim strBios As String         ' BIOS Name

        'VB.Net Implementation
        Try
            strComputer = Space(255) ' Return value to hold computer name.
            strComputer = System.Environment.MachineName
            ' Create WMI Object
            strObjWMI = GetObject("winmgmts:\\" & strComputer)

            ' Obtain WMI information on computer's BIOS
            strObjBios = strObjWMI.ExecQuery("Select * from Win32_BIOS")

            ' For Each computer's BIOS in series. Should be one time in most instances
            For Each BIOS In strObjBios

                ' With several BIOS entries only the last one's fields are kept.
                strBios = BIOS.SerialNumber & BIOS.Name & BIOS.Version & BIOS.Manufacturer & strComputer

            Next

            Dim blnFirstNumberFound As Boolean = True
            Dim strTemp As String
            Dim strLetter As String
            Dim strNumbers As String
            Dim intITemp As Integer
            Dim intILen As Integer
            ' obtain numbers, then put them in front

            intILen = Len(strBios)

            For intITemp = 1 To intILen
                strTemp = Mid(strBios, intITemp, 1)

                ' strLetter holds the last digit collected, so zeros and any digit equal to it are
                ' skipped: "1A1203" yields "123".
                If (strLetter <> strTemp Or strLetter = "") And strTemp <> "0" Then
                    If IsNumeric(strTemp) Then
                        strLetter = strTemp
                        strNumbers = strNumbers & strTemp
                    End If

                End If
            Next

            ' The filtered digits go in front so they dominate the six-character result taken
            ' below.
            strBios = strNumbers & strBios
        Catch
            strBios = ""

        End Try

        ' Short or empty input is padded with X so six characters are available; the catch path
        ' yields "XXXXXX".
        If Len(strBios) < 6 Then
            strBios = strBios & "XXXXXXX"
        End If
        ' Spaces are removed before taking the first six characters.
        strBios = Replace(strBios, " ", "")
        strBios = Trim(Strings.Left(strBios, 6))
        apiGetBiosInfo = strBios
        Exit Function
    End Function

    ''' <summary>
    ''' Reads drive C's volume serial through Scripting.FileSystemObject and formats its hex as four
    ''' digits, a dash, and four digits, or returns "XXXXXXX" on any error.
    ''' </summary>
    Public Function apiGetHDSerial() As String

        On Error GoTo L0
        Dim objFileSys As Object
        Dim objFileSysDrive As Object
        objFileSys = CreateObject("Scripting.FileSystemObject")
        objFileSysDrive = objFileSys.Drives("C")
        ' Serial hex "1A2B3C4D" gives "1A2B-3C4D"; shorter hex strings make the two halves
        ' overlap.
        apiGetHDSerial = Strings.Left(Hex(objFileSysDrive.SerialNumber), 4) & "-" & Right(Hex(objFileSysDrive.SerialNumber), 4)
        Exit Function
L0:
        apiGetHDSerial = "XXXXXXX"
        Exit Function

    End Function
    ''' <summary>
    ''' Maps letters to themselves, other non-digits to "X", and digits 0-9 to "A"-"J", placing the
    ''' mapped non-digits before the mapped digits and keeping six characters.
    ''' </summary>
    Public Function HashAllInto6UpperCaseLetters(ByVal strStringToHash As String) As String
        ' Resume Next lets the failed Integer conversion below act as the digit test instead of
        ' ending the function.
        On Error Resume Next
        Dim strHash As String
        Dim intI As Integer
        Dim strTemp As String
        Dim intTemp As Integer
        Dim strLetter As String
        Dim strNumbers As String
        strTemp = StrConv(strStringToHash, VbStrConv.Uppercase)
        For intI = 1 To Len(strTemp)
            strLetter = Mid$(strTemp, intI, 1)
            ' Only a digit converts; any other character raises error 13, a type mismatch, and
            ' takes the letter branch.
            intTemp = strLetter
            ' The error is cleared only in this branch, and a converted digit never sets it, so
            ' each character is tested fresh.
            If Err().Number = 13 Then ' its a string
                strLetter = StrConv(strLetter, VbStrConv.Uppercase)
                intTemp = Asc(strLetter)
                ' Anything outside ASCII 65-90, the range "A"-"Z", including "-" from the drive
                ' serial, becomes "X".
                If intTemp < 65 Or intTemp > 90 Then
                    strLetter = "X"
                    intTemp = Asc(strLetter)
                End If
                strNumbers = strNumbers & strLetter
                Err().Clear()
            Else ' its a number
                ' Asc of the digit's text plus 17 shifts "0" (48) to "A" (65) and "9" (57) to "J"
                ' (74); "1A2-B" thus gives "AXBBC".
                intTemp = Asc(intTemp) + 17 ' rearrange the number and hash it also
                strLetter = Chr(intTemp)
                strHash = strHash & strLetter
            End If
        Next intI
        strHash = strNumbers & strHash
        strHash = Strings.Left(strHash, 6)
        HashAllInto6UpperCaseLetters = strHash
    End Function
    ''' <summary>
    ''' The first keyword found in the upper-cased OS name wins; when an exception is caught the
    ''' function returns Nothing.
    ''' </summary>
    Public Function GetWindowsEdition() As String
        Try
            If My.Computer.Info.OSFullName.ToUpper.Contains("PROFESSIONAL") Then
                GetWindowsEdition = "Professional Edition"
            ElseIf My.Computer.Info.OSFullName.ToUpper.Contains("HOME") Then
                GetWindowsEdition = "Home Edition"
            ElseIf My.Computer.Info.OSFullName.ToUpper.Contains("ULTIMATE") Then
                GetWindowsEdition = "Ultimate Edition"
            ElseIf My.Computer.Info.OSFullName.ToUpper.Contains("ENTERPRISE") Then
                GetWindowsEdition = "Enterprise Edition"
            Else
                GetWindowsEdition = "Uknown Edition"
            End If
        Catch ex As Exception

        End Try
    End Function
    ''' <summary>
    ''' Probes the Access ProgIDs 16, 15 and 14 in that order and returns the first version present,
    ''' or "0" when none is registered.
    ''' </summary>
    Public Function GetLatestAccessVersionNumber() As String
        ' Preassigned so that when the version-16 key opens, execution falls through to Close and
        ' returns "16".
        GetLatestAccessVersionNumber = "16"
        Dim keyRHKCR As RegistryKey
        Dim strSubKey As String = "Access.Application.16\shell\Open\command"
        keyRHKCR = Registry.ClassesRoot.OpenSubKey(strSubKey, False)
        If keyRHKCR Is Nothing Then
            strSubKey = "Access.Application.15\shell\Open\command"
            keyRHKCR = Registry.ClassesRoot.OpenSubKey(strSubKey, False)
            If keyRHKCR Is Nothing Then
                strSubKey = "Access.Application.14\shell\Open\command"
                keyRHKCR = Registry.ClassesRoot.OpenSubKey(strSubKey, False)
                If keyRHKCR Is Nothing Then
                    Return "0"
                Else
                    keyRHKCR.Close()
                    Return "14"
                End If
            Else
                keyRHKCR.Close()
                Return "15"
            End If
        End If
        keyRHKCR.Close()


    End Function
    ''' <summary>
    ''' Returns the Access folder with a trailing backslash, a not-present message, or, when
    ''' blnFullVersion is set, "unavailable" if neither full-version marker file exists there.
    ''' </summary>
    Public Function GetLatestAccessLocation(ByVal blnFullVersion As Boolean) As String
        Dim keyRHKCU As RegistryKey
        Dim strSubKey As String = "Software\Microsoft\Windows\CurrentVersion\App Paths\msaccess.exe"
        GetLatestAccessLocation = "none"
        ' The per-user App Paths entry is preferred; its default value is the full path of
        ' MSACCESS.EXE.
        keyRHKCU = Registry.CurrentUser.OpenSubKey(strSubKey, False)
        If Not keyRHKCU Is Nothing Then
            GetLatestAccessLocation = keyRHKCU.GetValue("")
            ' Removing the last 12 characters, the length of "MSACCESS.EXE", leaves the folder
            ' with its trailing backslash.
            GetLatestAccessLocation = Strings.Left(GetLatestAccessLocation, Len(GetLatestAccessLocation) - 12)
        End If

        ' Under five characters covers the "none" default when the per-user key is missing.
        If Len(GetLatestAccessLocation) < 5 Then
            If keyRHKCU Is Nothing Then
                strSubKey = "Access.Application.16\shell\Open\command"
                keyRHKCU = Registry.ClassesRoot.OpenSubKey(strSubKey, False)
            End If
            If keyRHKCU Is Nothing Then
                strSubKey = "Access.Application.15\shell\Open\command"

                keyRHKCU = Registry.ClassesRoot.OpenSubKey(strSubKey, False)
            End If
            If keyRHKCU Is Nothing Then
                strSubKey = "Access.Application.14\shell\Open\command"

                keyRHKCU = Registry.ClassesRoot.OpenSubKey(strSubKey, False)
            End If
            If keyRHKCU Is Nothing Then
                Return "Access.Application.14 or 15 or 16 in ClassesRoot not present"
            Else
                GetLatestAccessLocation = keyRHKCU.GetValue("")
                ' Open commands look like a quoted path followed by arguments, e.g.
                ' "C:\X\MSACCESS.EXE" /NOSTARTUP, so the text before the executable name is kept.
                GetLatestAccessLocation = Strings.Left(GetLatestAccessLocation, InStr(GetLatestAccessLocation, "MSACCESS.EXE") - 1)
                ' Drops the opening quote, leaving C:\X\.
                GetLatestAccessLocation = Mid$(GetLatestAccessLocation, 2)
            End If

        End If
        keyRHKCU.Close()
        ' The two files are checked as markers of a full install; a folder containing either one
        ' passes.
        If blnFullVersion Then
            If System.IO.File.Exists(GetLatestAccessLocation & "ACCWIZ\ACWZTOOL.ACCDE") = False Then
                If System.IO.File.Exists(GetLatestAccessLocation & "ADDINS\ACCOLK.DLL") = False Then
                    GetLatestAccessLocation = "unavailable"
                End If
            End If
        End If


    End Function

    ''' <summary>
    ''' Registers a folder as an Access trusted location under HKCU, reusing an existing numbered
    ''' entry with the same path; returns True when present or created, False when the input is
    ''' empty or an error occurs.
    ''' </summary>
    Public Function swTrustPath(ByVal strPathToTrust As String) As Boolean
        Try
            If Len(strPathToTrust) > 0 Then
                Dim strSubKey As String
                Dim strKeyVersion As String
                Dim intI As Integer
                Dim keyHKCU As RegistryKey
                Dim keyRead As RegistryKey
                'this function trusts the path given to it so the macros will run.
                If InStrRev(strPathToTrust, ".") > InStrRev(strPathToTrust, "\") Then ' it contains a period (. - dot) and this is a file (not just a path), so excise the file at the last portion
                    ' "C:\App\data.db" becomes "C:\App\", since the last dot comes after the last
                    ' backslash.
                    strPathToTrust = Strings.Left(strPathToTrust, InStrRev(strPathToTrust, "\"))
                ElseIf InStrRev(strPathToTrust, ".") < InStrRev(strPathToTrust, "\") And InStrRev(strPathToTrust, "\") < Len(strPathToTrust) Then 'this is just a path
                    ' "C:\App" becomes "C:\App\", so stored paths compare equally whichever form
                    ' the caller passes.
                    strPathToTrust = strPathToTrust & "\"
                End If


                ' Version "16" gives key version "16.0"; when no Access is registered it becomes
                ' "0.0".
                strKeyVersion = GetLatestAccessVersionNumber() & ".0" ' set to latest version
                Dim strRelevantPath As String
                strSubKey = "SOFTWARE\Microsoft\Office\" & strKeyVersion & "\Access\Security\Trusted Locations\ShoWorks"
                ' Open the key and return a Registry Type object.
                For intI = 0 To 10000
                    ' Entries are numbered from 0 and scanned until the first missing number, so a
                    ' gap hides any entries after it.
                    keyRead = Registry.CurrentUser.OpenSubKey(strSubKey & intI, True)
                    If keyRead Is Nothing Then
                        Exit For
                    Else

                        strRelevantPath = keyRead.GetValue("Path")
                        keyRead.Close()
                        ' The comparison is exact and case-sensitive, so differently cased paths
                        ' create a new entry.
                        If strRelevantPath = strPathToTrust Then
                            swTrustPath = True
                            Exit Function
                        End If
                    End If

                Next

                ' intI is the first missing number: with entries 0 and 1 present, entry 2 is
                ' created.
                strSubKey = strSubKey & intI
                keyHKCU = Registry.CurrentUser.CreateSubKey(strSubKey)
                keyHKCU.SetValue("Path", strPathToTrust, Microsoft.Win32.RegistryValueKind.String)
                ' A DWORD 1 lets files in subfolders of the path be trusted too.
                keyHKCU.SetValue("AllowSubfolders", 1, Microsoft.Win32.RegistryValueKind.DWord)
                keyHKCU.SetValue("Description", "Set by ShoWorks 2016", Microsoft.Win32.RegistryValueKind.String)
                keyHKCU.SetValue("Date", Now, Microsoft.Win32.RegistryValueKind.String)
                keyHKCU.Close()
                swTrustPath = True
            End If
        Catch e As Exception
            TopmostMessageBox.Show("Trusted location could not be set for Access", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            swTrustPath = False
        End Try
    End Function
    ''' <summary>
    ''' Returns the folder of the running assembly as a local path without a trailing backslash.
    ''' </summary>
    Public Function CurrentPath() As String

        ' CodeBase is a file: URI; GetDirectoryName turns it into a path still prefixed by the
        ' scheme text.
        CurrentPath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().CodeBase)
        Dim intLenPath As Integer = Len(CurrentPath)

        ' Drops those first six characters, the "file:\" prefix, leaving for example C:\App.
        CurrentPath = CurrentPath.Substring(6, intLenPath - 6)
    End Function

    ''' <summary>
    ''' Reads one config key through the Win32 call directly and shows both the returned character
    ''' count and the text, which is the default text when the key is absent.
    ''' </summary>
    Sub JunkGet()

        Dim strTemp As String
        Dim number As Integer
        Dim sb As New System.Text.StringBuilder(500)

        number = GetPrivateProfileString(strProductName, "Fair Namxxxe", "Error: Key or Value Not Found.", sb, sb.Capacity, strConfigPath)
        TopmostMessageBox.Show("GetPrivateProfileStrng returned : " & number.ToString, MessageBoxButtons.OK, MessageBoxIcon.Information)
        TopmostMessageBox.Show("KeyName is : " & sb.ToString, MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub
    ''' <summary>
    ''' Writes one test key to the config INI and displays what PutINISetting returns.
    ''' </summary>
    Sub JunkPut()

        TopmostMessageBox.Show(PutINISetting(strProductName, "Fair NAAMEMEME", "my Fair", strConfigPath), MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

End Module
