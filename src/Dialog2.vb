''' <summary>
''' Lets the user choose a scale index from 0 to 7 through eight option controls and shows the saved
''' TimeAd setting in the TimAd check box. On load, the option matching Form1.ControlTable.tScale is
''' checked. OK turns the checked option back into its index and writes it to tScale.
''' </summary>
Public Class Dialog2

    Private Sub Dialog2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only the values 0 to 7 have a matching option; any other value leaves every option in
        ' its designer state.
        Select Case Form1.ControlTable.tScale
            Case 0
                Opt0.Checked = True
            Case 1
                Opt1.Checked = True
            Case 2
                Opt2.Checked = True
            Case 3
                Opt3.Checked = True
            Case 4
                Opt4.Checked = True
            Case 5
                opt5.Checked = True
            Case 6
                opt6.Checked = True
            Case 7
                opt7.Checked = True
        End Select
        TimAd.Checked = My.Settings.TimeAd
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Starts at 0, so OK stores 0 if no option is checked. When several are checked, the
        ' earliest one tested wins.
        Dim ti As Integer = 0
        If Opt0.Checked Then
            ti = 0
        ElseIf Opt1.Checked Then
            ti = 1
        ElseIf Opt2.Checked Then
            ti = 2
        ElseIf Opt3.Checked Then
            ti = 3
        ElseIf Opt4.Checked Then
            ti = 4
        ElseIf opt5.Checked Then
            ti = 5
        ElseIf opt6.Checked Then
            ti = 6
        ElseIf opt7.Checked Then
            ti = 7
        End If
        Form1.ControlTable.tScale = ti
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Cancel writes nothing back, so tScale keeps its previous value.
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

    Private Sub TimAd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimAd.CheckedChanged

    End Sub
End Class
