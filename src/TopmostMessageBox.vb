' Shows a modal message box owned by a tiny, temporary topmost form, so the prompt opens above
' other windows, and returns the user's choice.
Imports System.Windows.Forms
Imports System.Drawing


''' <summary>
''' popup messaging, for cases where the app is running diconnectedly in the background
''' </summary>
Public Class TopmostMessageBox

    Public Shared Function Show(ByVal message As String, Optional ByVal buttons As MessageBoxButtons = MessageBoxButtons.OK, Optional ByVal icons As MessageBoxIcon = MessageBoxIcon.Asterisk) As DialogResult
        Dim title As String = "ShoWorks"
        ' A new one-pixel form is created on each call only to own the message box, and is
        ' disposed once it closes.
        Dim bringToFrontForm As Form = New Form()
        bringToFrontForm.Size = New Size(1, 1)
        bringToFrontForm.StartPosition = FormStartPosition.Manual
        Dim rcScreen As System.Drawing.Rectangle = SystemInformation.VirtualScreen()

        bringToFrontForm.Location = New Point(rcScreen.Bottom + 10, rcScreen.Right + 10)
        bringToFrontForm.Show()
        bringToFrontForm.Focus()
        bringToFrontForm.BringToFront()
        bringToFrontForm.TopMost = True
        ' Blocks until the user answers.
        Dim result As DialogResult = MessageBox.Show(bringToFrontForm, message, title, buttons, icons)
        bringToFrontForm.Dispose()
        Return result
    End Function

End Class
