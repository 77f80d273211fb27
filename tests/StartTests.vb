Imports System.IO
Imports System.Windows.Forms
Imports Xunit

' Job 1: the main window restores its state from My.Settings, opens the port, sends the mode
' command and picks the backup file.
Public Class StartTests

    <Fact>
    Public Sub StartRestoresTheSavedStateOpensThePortAndPicksTheBackupFile()
        Using scale As New StandIn("DC-250")
            ' Save stores the starting state first. The lines below then overwrite single settings
            ' before Show creates the form that reads them.
            Save(3, 3, scale.Port, list:=False)
            Settings.ID_number = "42"
            Settings.体重 = False
            Settings.pos = New Drawing.Point(30, 40)
            Dim f = Show()
            Try
                Run(Sub()
                        Assert.Equal("体組成計 接続ツール DC-250 PC接続身長体組成モード", f.Text)
                        Assert.Equal("DC-250", f.Scale_Name.Text)
                        Assert.Equal(New Drawing.Point(30, 40), f.Location)
                        Assert.True(f.PCLengthMode.Checked)
                        Assert.False(f.Length.Enabled)
                        Assert.True(f.Pnl_250.Visible)
                        Assert.True(f.Pan_IDS.Visible)
                        Assert.False(f.Pnl_List.Visible)
                        ' 体重 was saved as False, so the weight column starts hidden.
                        Assert.False(f.Col_Wei.Visible)
                        ' The saved ID is zero-padded to ten digits, so "42" appears as
                        ' "0000000042".
                        Assert.Equal("0000000042", f.ID_No.Text)
                        Assert.StartsWith(Backup, f.ControlTable.TflNam)
                        Assert.EndsWith("DC-250.csv", f.ControlTable.TflNam)
                    End Sub)
                ' Startup sends M1 because the saved mode is the heightless one, matching
                ' PCLengthMode being checked.
                scale.WaitFor(Function(l) l = "<- M1")
                ' The connection completes after the form shows, so the test polls until Con_St is
                ' set and the status box is hidden.
                WaitUntil(Function() f.ControlTable.Con_St AndAlso Not f.Status_Box.Visible)
            Finally
                Close(f)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub FirstStartAsksForTheBackupFolder()
        Save(2, 1)
        Settings.BupDir = ""
        Dim proposed As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "/BackUp"
        ' The folder is deleted so the test can check that the program creates it.
        If Directory.Exists(proposed) Then Directory.Delete(proposed, True)
        Dim f As Global.QuaveLor.Form1 = Nothing
        ' Show runs through Begin because the folder browser opens modally during startup. f is
        ' set on the UI thread and can only be used after End returns.
        Dim shown = Begin(Sub() f = Show())
        ' Answer returns the dialog's title here because this is not a message box.
        Assert.Equal("Browse For Folder", Answer(DialogResult.OK))
        [End](shown)
        Try
            Assert.True(Directory.Exists(proposed))
            ' The stored folder ends in a backslash, although the proposed path was built with
            ' "/".
            Assert.Equal(proposed & "\", Settings.BupDir)
            Assert.StartsWith(proposed & "\", Run(Function() f.ControlTable.TflNam))
        Finally
            Close(f)
        End Try
    End Sub

    <Fact>
    Public Sub TakenBackupNameGivesAnotherInTheSameFolder()
        Save(2, 1)
        Dim now As Date = Date.Now
        For second As Integer = 0 To 5
            ' Six empty files are created, one per second from now, each named with a
            ' yyyyMMddHHmmss stamp followed by DC-320.csv. This fills the names the form could
            ' pick at startup.
            File.WriteAllText(Backup & now.AddSeconds(second).ToString("yyyyMMddHHmmss") & "DC-320.csv", "")
        Next
        Dim f = Show()
        Try
            Dim name As String = Run(Function() f.ControlTable.TflNam)
            ' The trailing "/" is trimmed from Backup so it compares equal to the folder part of
            ' the chosen path.
            Assert.Equal(Backup.TrimEnd("/"c), Path.GetDirectoryName(name))
            Assert.False(name.EndsWith("DC-320.csv"))
        Finally
            Close(f)
        End Try
    End Sub
End Class
