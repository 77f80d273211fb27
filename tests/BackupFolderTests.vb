Imports System.IO
Imports System.Text
Imports System.Windows.Forms
Imports Xunit

' Job 12: ファイル > バックアップフォルダの設定.
Public Class BackupFolderTests

    ''' <summary>
    ''' A first measurement writes its backup under the old folder, and after the folder dialog
    ''' makes and selects a new one, a second measurement must put its backup there as the only
    ''' file.
    ''' </summary>
    <Fact>
    Public Sub ChosenFolderIsKeptAndTheNextBackupGoesThere()
        Using scale As New StandIn("DC-320")
            Dim f = Start(2, 1, scale.Port)
            Try
                MeasureTests.Connected(f)
                MeasureTests.StartMeasuring(f)
                MeasureTests.WaitForResult(f, 1)
                Dim item = Run(Function() f.ファイルFToolStripMenuItem1.DropDownItems("Make_Folder"))
                Dim r = Begin(Sub() item.PerformClick())
                Dim d = Dialog()
                ' The folder dialog's own Make New Folder button creates "New Folder" under the
                ' selected node, and the next step selects that child node.
                Run(Sub() All(d).OfType(Of Button)().First(Function(b) b.Text = "Make New Folder").PerformClick())
                ' Then a click on the new folder in the tree.
                Run(Sub()
                        Dim tree = All(d).OfType(Of TreeView)().First()
                        tree.SelectedNode = tree.SelectedNode.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "New Folder")
                    End Sub)
                Answer(DialogResult.OK)
                [End](r)
                ' Backup ends with a slash, but the saved setting must end with a backslash, for
                ' example Backup & "New Folder\".
                Dim folder As String = Backup & "New Folder"
                Assert.Equal(folder & "\", Settings.BupDir)
                MeasureTests.StartMeasuring(f)
                MeasureTests.WaitForResult(f, 2)
                Dim written = Directory.GetFiles(folder)
                Assert.Single(written)
                ' The backup is read as Shift_JIS. Two lines mean the model's header plus the
                ' second result, so the first result did not follow into the new folder.
                Dim lines = File.ReadAllLines(written(0), Encoding.GetEncoding("Shift_JIS"))
                Assert.Equal(Global.QuaveLor.My.Resources.DC320_FHead, lines(0))
                Assert.Equal(2, lines.Length)
            Finally
                Close(f)
            End Try
        End Using
    End Sub
End Class
