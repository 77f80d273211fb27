Imports Xunit

' Job 13: ヘルプ > バージョン情報.
Public Class AboutTests

    <Fact>
    Public Sub VersionInformationShowsTheAboutBox()
        Dim f = Start(2, 1)
        Try
            Run(Sub() f.ヴァージョン情報AToolStripMenuItem1.PerformClick())
            Run(Sub()
                    Dim about = Global.QuaveLor.My.MyProject.Forms.AboutBox1
                    Assert.True(about.Visible)
                    ' In a test run the entry assembly, whose information it shows, is the runner.
                    Assert.EndsWith(" のバージョン情報", about.Text)
                    Assert.StartsWith("バージョン ", about.LabelVersion.Text)
                    about.OKButton.PerformClick()
                    Assert.False(about.Visible)
                End Sub)
        Finally
            Close(f)
        End Try
    End Sub
End Class
