<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog2
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.opt7 = New System.Windows.Forms.RadioButton
        Me.opt6 = New System.Windows.Forms.RadioButton
        Me.opt5 = New System.Windows.Forms.RadioButton
        Me.Opt4 = New System.Windows.Forms.RadioButton
        Me.Opt3 = New System.Windows.Forms.RadioButton
        Me.Opt2 = New System.Windows.Forms.RadioButton
        Me.Opt1 = New System.Windows.Forms.RadioButton
        Me.Opt0 = New System.Windows.Forms.RadioButton
        Me.TimAd = New System.Windows.Forms.CheckBox
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(67, 590)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(243, 40)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(5, 4)
        Me.OK_Button.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(111, 32)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(126, 4)
        Me.Cancel_Button.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(112, 32)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "キャンセル"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.opt7)
        Me.GroupBox1.Controls.Add(Me.opt6)
        Me.GroupBox1.Controls.Add(Me.opt5)
        Me.GroupBox1.Controls.Add(Me.Opt4)
        Me.GroupBox1.Controls.Add(Me.Opt3)
        Me.GroupBox1.Controls.Add(Me.Opt2)
        Me.GroupBox1.Controls.Add(Me.Opt1)
        Me.GroupBox1.Controls.Add(Me.Opt0)
        Me.GroupBox1.Location = New System.Drawing.Point(43, 18)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(292, 533)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "接続する機種を選んでください"
        '
        'opt7
        '
        Me.opt7.AutoSize = True
        Me.opt7.Location = New System.Drawing.Point(62, 479)
        Me.opt7.Name = "opt7"
        Me.opt7.Size = New System.Drawing.Size(95, 23)
        Me.opt7.TabIndex = 8
        Me.opt7.TabStop = True
        Me.opt7.Text = "DC-270"
        Me.opt7.UseVisualStyleBackColor = True
        '
        'opt6
        '
        Me.opt6.AutoSize = True
        Me.opt6.Location = New System.Drawing.Point(62, 417)
        Me.opt6.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.opt6.Name = "opt6"
        Me.opt6.Size = New System.Drawing.Size(95, 23)
        Me.opt6.TabIndex = 7
        Me.opt6.TabStop = True
        Me.opt6.Text = "DC-430"
        Me.opt6.UseVisualStyleBackColor = True
        '
        'opt5
        '
        Me.opt5.AutoSize = True
        Me.opt5.Location = New System.Drawing.Point(62, 354)
        Me.opt5.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.opt5.Name = "opt5"
        Me.opt5.Size = New System.Drawing.Size(95, 23)
        Me.opt5.TabIndex = 6
        Me.opt5.TabStop = True
        Me.opt5.Text = "DC-217"
        Me.opt5.UseVisualStyleBackColor = True
        '
        'Opt4
        '
        Me.Opt4.AutoSize = True
        Me.Opt4.Location = New System.Drawing.Point(62, 39)
        Me.Opt4.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Opt4.Name = "Opt4"
        Me.Opt4.Size = New System.Drawing.Size(137, 23)
        Me.Opt4.TabIndex = 0
        Me.Opt4.TabStop = True
        Me.Opt4.Text = "MC-780/980"
        Me.Opt4.UseVisualStyleBackColor = True
        '
        'Opt3
        '
        Me.Opt3.AutoSize = True
        Me.Opt3.Location = New System.Drawing.Point(62, 291)
        Me.Opt3.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Opt3.Name = "Opt3"
        Me.Opt3.Size = New System.Drawing.Size(95, 23)
        Me.Opt3.TabIndex = 5
        Me.Opt3.TabStop = True
        Me.Opt3.Text = "DC-250"
        Me.Opt3.UseVisualStyleBackColor = True
        '
        'Opt2
        '
        Me.Opt2.AutoSize = True
        Me.Opt2.Location = New System.Drawing.Point(62, 228)
        Me.Opt2.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Opt2.Name = "Opt2"
        Me.Opt2.Size = New System.Drawing.Size(95, 23)
        Me.Opt2.TabIndex = 4
        Me.Opt2.TabStop = True
        Me.Opt2.Text = "DC-320"
        Me.Opt2.UseVisualStyleBackColor = True
        '
        'Opt1
        '
        Me.Opt1.AutoSize = True
        Me.Opt1.Location = New System.Drawing.Point(62, 165)
        Me.Opt1.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Opt1.Name = "Opt1"
        Me.Opt1.Size = New System.Drawing.Size(122, 23)
        Me.Opt1.TabIndex = 2
        Me.Opt1.TabStop = True
        Me.Opt1.Text = "MC-190EM"
        Me.Opt1.UseVisualStyleBackColor = True
        '
        'Opt0
        '
        Me.Opt0.AutoSize = True
        Me.Opt0.Location = New System.Drawing.Point(62, 102)
        Me.Opt0.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Opt0.Name = "Opt0"
        Me.Opt0.Size = New System.Drawing.Size(137, 23)
        Me.Opt0.TabIndex = 1
        Me.Opt0.TabStop = True
        Me.Opt0.Text = "MC-180/190"
        Me.Opt0.UseVisualStyleBackColor = True
        '
        'TimAd
        '
        Me.TimAd.AutoSize = True
        Me.TimAd.Enabled = False
        Me.TimAd.Location = New System.Drawing.Point(105, 559)
        Me.TimAd.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.TimAd.Name = "TimAd"
        Me.TimAd.Size = New System.Drawing.Size(167, 23)
        Me.TimAd.TabIndex = 2
        Me.TimAd.Text = "時刻の同期を行う"
        Me.TimAd.UseVisualStyleBackColor = True
        Me.TimAd.Visible = False
        '
        'Dialog2
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(10.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(382, 646)
        Me.Controls.Add(Me.TimAd)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dialog2"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "接続機種の選択"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Opt3 As System.Windows.Forms.RadioButton
    Friend WithEvents Opt2 As System.Windows.Forms.RadioButton
    Friend WithEvents Opt1 As System.Windows.Forms.RadioButton
    Friend WithEvents Opt0 As System.Windows.Forms.RadioButton
    Friend WithEvents TimAd As System.Windows.Forms.CheckBox
    Friend WithEvents Opt4 As System.Windows.Forms.RadioButton
    Friend WithEvents opt5 As System.Windows.Forms.RadioButton
    Friend WithEvents opt6 As System.Windows.Forms.RadioButton
    Friend WithEvents opt7 As System.Windows.Forms.RadioButton

End Class
