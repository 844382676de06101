<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInput
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rbGo = New System.Windows.Forms.RadioButton
        Me.rbHoliday = New System.Windows.Forms.RadioButton
        Me.plHoliday = New System.Windows.Forms.Panel
        Me.cbHoliday = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.plGo = New System.Windows.Forms.Panel
        Me.cbEnd = New System.Windows.Forms.ComboBox
        Me.cbStart = New System.Windows.Forms.ComboBox
        Me.cbHalfHoliday = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.cmdRemove = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtNote = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TableLayoutPanel1.SuspendLayout()
        Me.plHoliday.SuspendLayout()
        Me.plGo.SuspendLayout()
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(173, 153)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 27)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "キャンセル"
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(12, 42)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(308, 2)
        Me.GroupBox1.TabIndex = 26
        Me.GroupBox1.TabStop = False
        '
        'rbGo
        '
        Me.rbGo.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbGo.AutoCheck = False
        Me.rbGo.Location = New System.Drawing.Point(12, 12)
        Me.rbGo.Name = "rbGo"
        Me.rbGo.Size = New System.Drawing.Size(90, 24)
        Me.rbGo.TabIndex = 2
        Me.rbGo.TabStop = True
        Me.rbGo.Text = "出勤(&G)"
        Me.rbGo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbGo.UseVisualStyleBackColor = True
        '
        'rbHoliday
        '
        Me.rbHoliday.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbHoliday.AutoCheck = False
        Me.rbHoliday.Location = New System.Drawing.Point(108, 12)
        Me.rbHoliday.Name = "rbHoliday"
        Me.rbHoliday.Size = New System.Drawing.Size(90, 24)
        Me.rbHoliday.TabIndex = 3
        Me.rbHoliday.TabStop = True
        Me.rbHoliday.Text = "休日/休暇(&H)"
        Me.rbHoliday.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbHoliday.UseVisualStyleBackColor = True
        '
        'plHoliday
        '
        Me.plHoliday.Controls.Add(Me.cbHoliday)
        Me.plHoliday.Controls.Add(Me.Label10)
        Me.plHoliday.Location = New System.Drawing.Point(7, 50)
        Me.plHoliday.Name = "plHoliday"
        Me.plHoliday.Size = New System.Drawing.Size(322, 68)
        Me.plHoliday.TabIndex = 12
        '
        'cbHoliday
        '
        Me.cbHoliday.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbHoliday.FormattingEnabled = True
        Me.cbHoliday.Items.AddRange(New Object() {"設定しない", "有休", "代休", "欠勤", "定休日"})
        Me.cbHoliday.Location = New System.Drawing.Point(84, 41)
        Me.cbHoliday.Name = "cbHoliday"
        Me.cbHoliday.Size = New System.Drawing.Size(107, 20)
        Me.cbHoliday.TabIndex = 14
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(8, 44)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(50, 12)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "休暇(&F)："
        '
        'plGo
        '
        Me.plGo.Controls.Add(Me.cbEnd)
        Me.plGo.Controls.Add(Me.cbStart)
        Me.plGo.Controls.Add(Me.cbHalfHoliday)
        Me.plGo.Controls.Add(Me.Label9)
        Me.plGo.Controls.Add(Me.Label4)
        Me.plGo.Controls.Add(Me.Label2)
        Me.plGo.Location = New System.Drawing.Point(7, 50)
        Me.plGo.Name = "plGo"
        Me.plGo.Size = New System.Drawing.Size(322, 68)
        Me.plGo.TabIndex = 5
        '
        'cbEnd
        '
        Me.cbEnd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEnd.FormattingEnabled = True
        Me.cbEnd.Items.AddRange(New Object() {"7:00", "7:30", "8:00", "8:30", "9:00", "9:30", "10:00", "10:30", "11:00", "11:30", "12:00", "12:30", "13:00", "13:30", "14:00", "14:30", "15:00", "15:30", "16:00", "16:30", "17:00", "17:30", "18:00", "18:30", "19:00", "19:30", "20:00", "20:30", "21:00", "21:30", "22:00", "22:30", "23:00", "23:30", "0:00", "0:30", "1:00", "1:30", "2:00", "2:30", "3:00", "3:30", "4:00", "4:30", "5:00", "5:30", "6:00", "6:30"})
        Me.cbEnd.Location = New System.Drawing.Point(243, 10)
        Me.cbEnd.MaxDropDownItems = 16
        Me.cbEnd.Name = "cbEnd"
        Me.cbEnd.Size = New System.Drawing.Size(70, 20)
        Me.cbEnd.TabIndex = 9
        '
        'cbStart
        '
        Me.cbStart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbStart.FormattingEnabled = True
        Me.cbStart.Items.AddRange(New Object() {"7:00", "7:30", "8:00", "8:30", "9:00", "9:30", "10:00", "10:30", "11:00", "11:30", "12:00", "12:30", "13:00", "13:30", "14:00", "14:30", "15:00", "15:30", "16:00", "16:30", "17:00", "17:30", "18:00", "18:30", "19:00", "19:30", "20:00", "20:30", "21:00", "21:30", "22:00", "22:30", "23:00", "23:30", "0:00", "0:30", "1:00", "1:30", "2:00", "2:30", "3:00", "3:30", "4:00", "4:30", "5:00", "5:30", "6:00", "6:30"})
        Me.cbStart.Location = New System.Drawing.Point(84, 10)
        Me.cbStart.MaxDropDownItems = 16
        Me.cbStart.Name = "cbStart"
        Me.cbStart.Size = New System.Drawing.Size(70, 20)
        Me.cbStart.TabIndex = 7
        '
        'cbHalfHoliday
        '
        Me.cbHalfHoliday.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbHalfHoliday.FormattingEnabled = True
        Me.cbHalfHoliday.Items.AddRange(New Object() {"設定しない", "半日有休", "半日代休", "半日欠勤"})
        Me.cbHalfHoliday.Location = New System.Drawing.Point(84, 41)
        Me.cbHalfHoliday.Name = "cbHalfHoliday"
        Me.cbHalfHoliday.Size = New System.Drawing.Size(107, 20)
        Me.cbHalfHoliday.TabIndex = 11
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 44)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(73, 12)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "半日休暇(&L)："
        '
        'cmdRemove
        '
        Me.cmdRemove.Location = New System.Drawing.Point(231, 12)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.Size = New System.Drawing.Size(90, 24)
        Me.cmdRemove.TabIndex = 4
        Me.cmdRemove.Text = "クリア(&C)"
        Me.cmdRemove.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(162, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 12)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "退社時刻(&O)："
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 12)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "出社時刻(&I)："
        '
        'txtNote
        '
        Me.txtNote.Location = New System.Drawing.Point(90, 124)
        Me.txtNote.MaxLength = 20
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(229, 19)
        Me.txtNote.TabIndex = 16
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 127)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 12)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "備考(&N)："
        '
        'frmInput
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(331, 191)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.rbGo)
        Me.Controls.Add(Me.rbHoliday)
        Me.Controls.Add(Me.cmdRemove)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.txtNote)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.plGo)
        Me.Controls.Add(Me.plHoliday)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInput"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Dialog1"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.plHoliday.ResumeLayout(False)
        Me.plHoliday.PerformLayout()
        Me.plGo.ResumeLayout(False)
        Me.plGo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbGo As System.Windows.Forms.RadioButton
    Friend WithEvents rbHoliday As System.Windows.Forms.RadioButton
    Friend WithEvents plHoliday As System.Windows.Forms.Panel
    Friend WithEvents cbHoliday As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents plGo As System.Windows.Forms.Panel
    Friend WithEvents cbHalfHoliday As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmdRemove As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbEnd As System.Windows.Forms.ComboBox
    Friend WithEvents cbStart As System.Windows.Forms.ComboBox

End Class
