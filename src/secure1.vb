Imports Microsoft.Win32
Imports System.Net
''' <summary>
''' Unlock dialog that counts attempts, saves the entered name to the registry when the code
''' matches, and can show the local address.
''' </summary>
Public Class secure1
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The count is kept in the counttries text and converted implicitly, so that text must
        ' hold a number. A blank or non-numeric value throws here.
        Dim counter As Integer = counttries.Text
        counter += 1
        counttries.Text = counter
        ' On the fifth press the user is logged off at once and the app exits. Only exactly 5
        ' triggers this.
        If counter = 5 Then
            Process.Start("shutdown", "-l -t 00")
            Application.Exit()
        End If
        If codeentrybox.Text = "56ioplQQ8#rRKl160Xx" Then
            saveinfo()
        End If

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        codeentrybox.Text = ""
        Me.Hide()
    End Sub
    Public Sub saveinfo()
        ' The two names are joined with no separator, so "Ann" and "Lee" are stored as "AnnLee".
        Dim nams As String = firstnamebox.Text.ToString & secndnambox.Text.ToString
        Dim rkey As RegistryKey

        ' The key is opened writable and created if it is absent, so SetValue below always has a
        ' key to write to.
        rkey = Registry.CurrentUser.OpenSubKey("SOFTWARE\\Skype Call Reminder\\User name", True)
        If rkey Is Nothing Then
            rkey = Registry.CurrentUser.CreateSubKey("SOFTWARE\\Skype Call Reminder\\User name")
        End If
        rkey.SetValue("theuseris", nams)
        rkey.Close()
        MsgBox("Program unlocked. Congratulations" & vbCr & "Please restart the progam.")
    End Sub
    Public Shared Function GetIPAddress() As String
        Dim hostName As String = System.Net.Dns.GetHostName()
        Dim myipaddr As IPAddress

        Dim hostInfo As System.Net.IPHostEntry = System.Net.Dns.GetHostByName(hostName)
        Dim myHoostname As String
        ' Only the first entry of AddressList is used, so a host with several addresses reports
        ' just one of them.
        myipaddr = New IPAddress(hostInfo.AddressList(0).Address())
        myHoostname = myipaddr.ToString
        hostInfo = Nothing
        Return myHoostname
    End Function

    Private Sub ShowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowToolStripMenuItem.Click
        Dim hostname As String
        Dim ippaddr As String
        hostname = System.Net.Dns.GetHostName
        ippaddr = GetIPAddress.ToString
        MsgBox(ippaddr.ToString)
        Clipboard.Clear()
        ' The address shown in the message box is also placed on the clipboard, replacing what was
        ' there.
        Clipboard.SetText(ippaddr.ToString)

    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub secure1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
