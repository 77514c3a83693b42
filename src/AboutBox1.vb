''' <summary>
''' Fills an about dialog when the form loads. It reads version, install date, serial number, fair
''' name, activation and service plan values from the product's section of an INI file in the
''' application folder. Helper calls supply the system code, plan dates, current data file and the
''' location of the installed database application. The serial number picks the edition label and is
''' then shown hyphenated. The button closes the form, and the link label opens a web page through
''' the shell.
''' </summary>
Public NotInheritable Class AboutBox1
   Dim strConfigPath As String = CurrentPath() & "\" & "swconfig.ini"
   Dim strMRUPath As String = CurrentPath() & "\" & "mru.ini"
   Private Const strProgramTitle As String = "ShoWorks"
   Private Const strProductName As String = "ShoWorks 2016"
   Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

      Dim applicationTitle As String
      If My.Application.Info.Title <> "" Then
         applicationTitle = My.Application.Info.Title
      Else
         applicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
      End If
      ' Initialize all of the text displayed on the About Box.

      Dim Edition As String
      Dim SerialNumber As String
      Dim ActivationCode As String
      Dim ServicePlanNumber As String
      Dim ServicePlanEndDate As String
      Dim ServicePlanDaysLeft As String
      Dim MicrosoftAccessLocation As String
      lblProgramName.Text = strProductName
      ' The INI value is used as the format string with the assembly version as argument zero, so
      ' an entry containing {0} shows that version, and a stray brace throws a FormatException.
      lblVersion.Text = String.Format(SplashWindow.GetIniSetting(strProductName, "Version", strConfigPath), My.Application.Info.Version.ToString)
      lblVersionDate.Text = String.Format(SplashWindow.GetIniSetting(strProductName, "Version Date", strConfigPath), My.Application.Info.Version.ToString)
      lblInstallTime.Text = String.Format(SplashWindow.GetIniSetting(strProductName, "Install Date", strConfigPath), My.Application.Info.Version.ToString)
      SerialNumber = String.Format(SplashWindow.GetIniSetting(strProductName, "Serial Number", strConfigPath), My.Application.Info.Version.ToString)

      ' Only an 18-character serial is decoded, using its characters 11 and 12. For example, "45"
      ' there gives "Standard Edition", and an unlisted pair gives "Invalid Edition". Any other
      ' length is "Unknown Edition" unless it equals the one literal checked below.
      If Len(SerialNumber) = 18 Then
         Select Case Mid(SerialNumber, 11, 2)
            Case "00"
               Edition = "Trial"
            Case "11"
               Edition = "Beta"
            Case "34"
               Edition = "Lite"
            Case "45"
               Edition = "Standard"
            Case "79"
               Edition = "Large Fair"
            Case "85"
               Edition = "Enterprise"
            Case "98"
               Edition = "Administrator"
            Case "99"
               Edition = "Developer"
            Case Else
               Edition = "Invalid"
         End Select
         Edition += " Edition"
      Else
         If SerialNumber = "C2008A2010" Then
            Edition = "Developer Edition"
         Else
            Edition = "Unknown Edition"
         End If
      End If
      lblEdition.Text = Edition

      ' Hyphens are added only after the edition lookup, because the Mid positions above assume
      ' the plain 18 characters. For example, ABCDEFGHIJKLMNOPQR becomes ABCDEF-GHIJKL-MNOPQR.
      If Len(SerialNumber) = 18 Then
         SerialNumber = Mid(SerialNumber, 1, 6) & "-" & Mid(SerialNumber, 7, 6) & "-" & Mid(SerialNumber, 13, 6)
      End If
      lblSerialNumber.Text = SerialNumber

      lblFairName.Text = SplashWindow.GetIniSetting(strProductName, "Fair Name", strConfigPath)
      lblSystemCode.Text = GetSystemCode()

      ActivationCode = SplashWindow.GetIniSetting(strProductName, "Activation ID", strConfigPath)
      ' Only the length is checked. Any 20-character value counts as activated.
      If Len(ActivationCode) <> 20 Then
         ActivationCode = "Not Activated"
      Else
         ActivationCode = "Activated"
      End If
      lblActivation.Text = ActivationCode

      ServicePlanNumber = SplashWindow.GetIniSetting(strProductName, "Service Plan Number", strConfigPath)
      ' The plan helpers are called only for a 5-character plan number. Otherwise all three plan
      ' labels read "Not Initiated".
      If Len(ServicePlanNumber) = 5 Then
         ServicePlanEndDate = GetServicePlanEndDate(ServicePlanNumber)
         ServicePlanDaysLeft = GetServicePlanDaysLeft(ServicePlanNumber)
      Else
         ServicePlanNumber = "Not Initiated"
         ServicePlanEndDate = "Not Initiated"
         ServicePlanDaysLeft = "Not Initiated"
      End If

      lblServicePlanNumber.Text = ServicePlanNumber
      lblServicePlanExpires.Text = ServicePlanEndDate
      lblServicePlanDaysLeft.Text = ServicePlanDaysLeft

      lblCurrentDataFileLocation.Text = GetCurrentDataFile()
      MicrosoftAccessLocation = GetLatestAccessLocation(True)
      ' The helper's "unavailable" result is replaced with a readable message.
      If MicrosoftAccessLocation = "unavailable" Then
         MicrosoftAccessLocation = "A full version of MS Access 2010/2013/2016 is not installed"
      End If
      lblMicrosoftAccessLocation.Text = MicrosoftAccessLocation

      ' Bitness is inferred from whether the x86 Program Files folder exists on drive C.
      Dim dirInfo As New IO.DirectoryInfo("C:\Program Files (x86)")
      Dim nType As String = " 32-bit"

      If dirInfo.Exists = True Then
         nType = " 64-bit"

      End If

      lblWindowsVersion.Text = My.Computer.Info.OSFullName & nType

      ' Convert to gigabytes.
      lblWindowsPlatform.Text = String.Format("{0:n2}", My.Computer.Info.TotalPhysicalMemory / 1073741824) & " GB      (" & String.Format("{0:n2}", My.Computer.Info.AvailablePhysicalMemory / 1073741824) & " GB available)"
   End Sub
   Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
      Me.Close()

   End Sub

   Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
      ' Opens the address with whatever handler the shell has registered for web links.
      Process.Start("http://www.vendor-site.example")
   End Sub

End Class
