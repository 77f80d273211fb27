''' <summary>
''' About dialog that fills its window caption, labels and description box from the application's
''' assembly information when it loads, and closes when OK is clicked.
''' </summary>
Public NotInheritable Class AboutBox1

    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' アセンブリのタイトルの設定
        ' デザイナで設定できる全てのアセンブリの値は、
        ' [プロジェクトのプロパティ] ダイアログで t[アセンブリ情報] ダイアログから
        ' 上書きすることができます。

        'タイトル
        Dim ApplicationTitle As String
        ' An empty assembly title falls back to the assembly name with any extension stripped, so
        ' the caption always has a name to show.
        If My.Application.Info.Title <> "" Then
            ApplicationTitle = My.Application.Info.Title
        Else
            ApplicationTitle = _
            System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("{0} のバージョン情報", ApplicationTitle)
        ' ダイアログのテキストを設定します。
        Me.LabelProductName.Text = My.Application.Info.ProductName
        Me.LabelVersion.Text = String.Format("バージョン {0}", My.Application.Info.Version.ToString)
        Me.LabelCopyright.Text = My.Application.Info.Copyright
        Me.LabelCompanyName.Text = My.Application.Info.CompanyName
        Me.TextBoxDescription.Text = My.Application.Info.Description
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        ' Closing is the only action the dialog offers.
        Me.Close()
    End Sub

End Class
