<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetting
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
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.OK_Button = New System.Windows.Forms.Button
        Me.txtNo = New System.Windows.Forms.TextBox
        Me.lbNo = New System.Windows.Forms.Label
        Me.lbName = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboTimeUnit = New System.Windows.Forms.ComboBox
        Me.lblUnit = New System.Windows.Forms.Label
        Me.lbBorder = New System.Windows.Forms.Label
        Me.lbWorkTime = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.lbOverTime = New System.Windows.Forms.Label
        Me.lbNightTime = New System.Windows.Forms.Label
        Me.chkBreak1 = New System.Windows.Forms.CheckBox
        Me.chkBreak2 = New System.Windows.Forms.CheckBox
        Me.chkBreak3 = New System.Windows.Forms.CheckBox
        Me.chkBreak4 = New System.Windows.Forms.CheckBox
        Me.chkBreak5 = New System.Windows.Forms.CheckBox
        Me.chkBreak6 = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cboBorderTime = New System.Windows.Forms.ComboBox
        Me.cboWorkTimeMinute = New System.Windows.Forms.ComboBox
        Me.cboWorkTimeHour = New System.Windows.Forms.ComboBox
        Me.lbStandardTime = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lbB6 = New System.Windows.Forms.Label
        Me.lbB5 = New System.Windows.Forms.Label
        Me.lbB4 = New System.Windows.Forms.Label
        Me.lbB3 = New System.Windows.Forms.Label
        Me.lbB2 = New System.Windows.Forms.Label
        Me.lbB1 = New System.Windows.Forms.Label
        Me.lbNT = New System.Windows.Forms.Label
        Me.lbOT = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.cboBreakEnd6 = New System.Windows.Forms.ComboBox
        Me.cboBreakBegin6 = New System.Windows.Forms.ComboBox
        Me.cboBreakEnd5 = New System.Windows.Forms.ComboBox
        Me.cboBreakBegin5 = New System.Windows.Forms.ComboBox
        Me.cboBreakEnd4 = New System.Windows.Forms.ComboBox
        Me.cboBreakBegin4 = New System.Windows.Forms.ComboBox
        Me.cboBreakEnd3 = New System.Windows.Forms.ComboBox
        Me.cboBreakBegin3 = New System.Windows.Forms.ComboBox
        Me.cboBreakEnd2 = New System.Windows.Forms.ComboBox
        Me.cboBreakBegin2 = New System.Windows.Forms.ComboBox
        Me.cboBreakEnd1 = New System.Windows.Forms.ComboBox
        Me.cboBreakBegin1 = New System.Windows.Forms.ComboBox
        Me.cboNightEnd = New System.Windows.Forms.ComboBox
        Me.cboNightBegin = New System.Windows.Forms.ComboBox
        Me.cboOverEnd = New System.Windows.Forms.ComboBox
        Me.cboOverBegin = New System.Windows.Forms.ComboBox
        Me.cboWorkEnd = New System.Windows.Forms.ComboBox
        Me.cboWorkBegin = New System.Windows.Forms.ComboBox
        Me.lbWT = New System.Windows.Forms.Label
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(196, 481)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 27)
        Me.TableLayoutPanel1.TabIndex = 0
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
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'txtNo
        '
        Me.txtNo.Location = New System.Drawing.Point(114, 14)
        Me.txtNo.MaxLength = 10
        Me.txtNo.Name = "txtNo"
        Me.txtNo.Size = New System.Drawing.Size(120, 19)
        Me.txtNo.TabIndex = 2
        '
        'lbNo
        '
        Me.lbNo.AutoSize = True
        Me.lbNo.Location = New System.Drawing.Point(11, 17)
        Me.lbNo.Name = "lbNo"
        Me.lbNo.Size = New System.Drawing.Size(70, 12)
        Me.lbNo.TabIndex = 1
        Me.lbNo.Text = "社員番号(&I)："
        '
        'lbName
        '
        Me.lbName.AutoSize = True
        Me.lbName.Location = New System.Drawing.Point(11, 41)
        Me.lbName.Name = "lbName"
        Me.lbName.Size = New System.Drawing.Size(51, 12)
        Me.lbName.TabIndex = 3
        Me.lbName.Text = "氏名(&N)："
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(114, 38)
        Me.txtName.MaxLength = 20
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(199, 19)
        Me.txtName.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(219, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "時間"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(299, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 12)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "分"
        '
        'cboTimeUnit
        '
        Me.cboTimeUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTimeUnit.Enabled = False
        Me.cboTimeUnit.FormattingEnabled = True
        Me.cboTimeUnit.Location = New System.Drawing.Point(173, 42)
        Me.cboTimeUnit.Name = "cboTimeUnit"
        Me.cboTimeUnit.Size = New System.Drawing.Size(61, 20)
        Me.cboTimeUnit.TabIndex = 11
        '
        'lblUnit
        '
        Me.lblUnit.AutoSize = True
        Me.lblUnit.Location = New System.Drawing.Point(11, 45)
        Me.lblUnit.Name = "lblUnit"
        Me.lblUnit.Size = New System.Drawing.Size(133, 12)
        Me.lblUnit.TabIndex = 10
        Me.lblUnit.Text = "時間入力の最小単位(&U)："
        '
        'lbBorder
        '
        Me.lbBorder.AutoSize = True
        Me.lbBorder.Location = New System.Drawing.Point(11, 70)
        Me.lbBorder.Name = "lbBorder"
        Me.lbBorder.Size = New System.Drawing.Size(117, 12)
        Me.lbBorder.TabIndex = 12
        Me.lbBorder.Text = "日付の区切り時刻(&B)："
        '
        'lbWorkTime
        '
        Me.lbWorkTime.AutoSize = True
        Me.lbWorkTime.Location = New System.Drawing.Point(11, 33)
        Me.lbWorkTime.Name = "lbWorkTime"
        Me.lbWorkTime.Size = New System.Drawing.Size(76, 12)
        Me.lbWorkTime.TabIndex = 16
        Me.lbWorkTime.Text = "勤務時間(&W)："
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(173, 14)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 12)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "開始時刻"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(252, 14)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(53, 12)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "終了時刻"
        '
        'lbOverTime
        '
        Me.lbOverTime.AutoSize = True
        Me.lbOverTime.Location = New System.Drawing.Point(11, 58)
        Me.lbOverTime.Name = "lbOverTime"
        Me.lbOverTime.Size = New System.Drawing.Size(153, 12)
        Me.lbOverTime.TabIndex = 19
        Me.lbOverTime.Text = "残業時間(深夜残業含む)(&O)："
        '
        'lbNightTime
        '
        Me.lbNightTime.AutoSize = True
        Me.lbNightTime.Location = New System.Drawing.Point(11, 83)
        Me.lbNightTime.Name = "lbNightTime"
        Me.lbNightTime.Size = New System.Drawing.Size(100, 12)
        Me.lbNightTime.TabIndex = 22
        Me.lbNightTime.Text = "深夜残業時間(&M)："
        '
        'chkBreak1
        '
        Me.chkBreak1.AutoSize = True
        Me.chkBreak1.Location = New System.Drawing.Point(60, 127)
        Me.chkBreak1.Name = "chkBreak1"
        Me.chkBreak1.Size = New System.Drawing.Size(86, 16)
        Me.chkBreak1.TabIndex = 25
        Me.chkBreak1.Text = "休憩時間(&1)"
        Me.chkBreak1.UseVisualStyleBackColor = True
        '
        'chkBreak2
        '
        Me.chkBreak2.AutoSize = True
        Me.chkBreak2.Location = New System.Drawing.Point(60, 152)
        Me.chkBreak2.Name = "chkBreak2"
        Me.chkBreak2.Size = New System.Drawing.Size(86, 16)
        Me.chkBreak2.TabIndex = 28
        Me.chkBreak2.Text = "休憩時間(&2)"
        Me.chkBreak2.UseVisualStyleBackColor = True
        '
        'chkBreak3
        '
        Me.chkBreak3.AutoSize = True
        Me.chkBreak3.Location = New System.Drawing.Point(60, 177)
        Me.chkBreak3.Name = "chkBreak3"
        Me.chkBreak3.Size = New System.Drawing.Size(86, 16)
        Me.chkBreak3.TabIndex = 31
        Me.chkBreak3.Text = "休憩時間(&3)"
        Me.chkBreak3.UseVisualStyleBackColor = True
        '
        'chkBreak4
        '
        Me.chkBreak4.AutoSize = True
        Me.chkBreak4.Location = New System.Drawing.Point(60, 202)
        Me.chkBreak4.Name = "chkBreak4"
        Me.chkBreak4.Size = New System.Drawing.Size(86, 16)
        Me.chkBreak4.TabIndex = 34
        Me.chkBreak4.Text = "休憩時間(&4)"
        Me.chkBreak4.UseVisualStyleBackColor = True
        '
        'chkBreak5
        '
        Me.chkBreak5.AutoSize = True
        Me.chkBreak5.Location = New System.Drawing.Point(60, 227)
        Me.chkBreak5.Name = "chkBreak5"
        Me.chkBreak5.Size = New System.Drawing.Size(86, 16)
        Me.chkBreak5.TabIndex = 37
        Me.chkBreak5.Text = "休憩時間(&5)"
        Me.chkBreak5.UseVisualStyleBackColor = True
        '
        'chkBreak6
        '
        Me.chkBreak6.AutoSize = True
        Me.chkBreak6.Location = New System.Drawing.Point(60, 251)
        Me.chkBreak6.Name = "chkBreak6"
        Me.chkBreak6.Size = New System.Drawing.Size(86, 16)
        Me.chkBreak6.TabIndex = 40
        Me.chkBreak6.Text = "休憩時間(&6)"
        Me.chkBreak6.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtName)
        Me.GroupBox1.Controls.Add(Me.lbName)
        Me.GroupBox1.Controls.Add(Me.lbNo)
        Me.GroupBox1.Controls.Add(Me.txtNo)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 14)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(330, 65)
        Me.GroupBox1.TabIndex = 44
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "個人情報"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cboBorderTime)
        Me.GroupBox2.Controls.Add(Me.cboWorkTimeMinute)
        Me.GroupBox2.Controls.Add(Me.cboWorkTimeHour)
        Me.GroupBox2.Controls.Add(Me.lbStandardTime)
        Me.GroupBox2.Controls.Add(Me.lbBorder)
        Me.GroupBox2.Controls.Add(Me.lblUnit)
        Me.GroupBox2.Controls.Add(Me.cboTimeUnit)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 85)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(330, 98)
        Me.GroupBox2.TabIndex = 45
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "基本設定"
        '
        'cboBorderTime
        '
        Me.cboBorderTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBorderTime.FormattingEnabled = True
        Me.cboBorderTime.Items.AddRange(New Object() {"0:00", "4:00", "5:00", "6:00", "7:00", "8:00"})
        Me.cboBorderTime.Location = New System.Drawing.Point(173, 67)
        Me.cboBorderTime.Name = "cboBorderTime"
        Me.cboBorderTime.Size = New System.Drawing.Size(61, 20)
        Me.cboBorderTime.TabIndex = 13
        '
        'cboWorkTimeMinute
        '
        Me.cboWorkTimeMinute.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWorkTimeMinute.FormattingEnabled = True
        Me.cboWorkTimeMinute.Items.AddRange(New Object() {"0", "30"})
        Me.cboWorkTimeMinute.Location = New System.Drawing.Point(254, 17)
        Me.cboWorkTimeMinute.Name = "cboWorkTimeMinute"
        Me.cboWorkTimeMinute.Size = New System.Drawing.Size(44, 20)
        Me.cboWorkTimeMinute.TabIndex = 8
        '
        'cboWorkTimeHour
        '
        Me.cboWorkTimeHour.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWorkTimeHour.FormattingEnabled = True
        Me.cboWorkTimeHour.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.cboWorkTimeHour.Location = New System.Drawing.Point(173, 17)
        Me.cboWorkTimeHour.Name = "cboWorkTimeHour"
        Me.cboWorkTimeHour.Size = New System.Drawing.Size(40, 20)
        Me.cboWorkTimeHour.TabIndex = 6
        '
        'lbStandardTime
        '
        Me.lbStandardTime.AutoSize = True
        Me.lbStandardTime.Location = New System.Drawing.Point(11, 20)
        Me.lbStandardTime.Name = "lbStandardTime"
        Me.lbStandardTime.Size = New System.Drawing.Size(99, 12)
        Me.lbStandardTime.TabIndex = 5
        Me.lbStandardTime.Text = "基準労働時間(&R)："
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lbB6)
        Me.GroupBox3.Controls.Add(Me.lbB5)
        Me.GroupBox3.Controls.Add(Me.lbB4)
        Me.GroupBox3.Controls.Add(Me.lbB3)
        Me.GroupBox3.Controls.Add(Me.lbB2)
        Me.GroupBox3.Controls.Add(Me.lbB1)
        Me.GroupBox3.Controls.Add(Me.lbNT)
        Me.GroupBox3.Controls.Add(Me.lbOT)
        Me.GroupBox3.Controls.Add(Me.GroupBox4)
        Me.GroupBox3.Controls.Add(Me.cboBreakEnd6)
        Me.GroupBox3.Controls.Add(Me.cboBreakBegin6)
        Me.GroupBox3.Controls.Add(Me.cboBreakEnd5)
        Me.GroupBox3.Controls.Add(Me.cboBreakBegin5)
        Me.GroupBox3.Controls.Add(Me.cboBreakEnd4)
        Me.GroupBox3.Controls.Add(Me.cboBreakBegin4)
        Me.GroupBox3.Controls.Add(Me.cboBreakEnd3)
        Me.GroupBox3.Controls.Add(Me.cboBreakBegin3)
        Me.GroupBox3.Controls.Add(Me.cboBreakEnd2)
        Me.GroupBox3.Controls.Add(Me.cboBreakBegin2)
        Me.GroupBox3.Controls.Add(Me.cboBreakEnd1)
        Me.GroupBox3.Controls.Add(Me.cboBreakBegin1)
        Me.GroupBox3.Controls.Add(Me.cboNightEnd)
        Me.GroupBox3.Controls.Add(Me.cboNightBegin)
        Me.GroupBox3.Controls.Add(Me.cboOverEnd)
        Me.GroupBox3.Controls.Add(Me.cboOverBegin)
        Me.GroupBox3.Controls.Add(Me.cboWorkEnd)
        Me.GroupBox3.Controls.Add(Me.cboWorkBegin)
        Me.GroupBox3.Controls.Add(Me.chkBreak6)
        Me.GroupBox3.Controls.Add(Me.chkBreak5)
        Me.GroupBox3.Controls.Add(Me.chkBreak4)
        Me.GroupBox3.Controls.Add(Me.chkBreak3)
        Me.GroupBox3.Controls.Add(Me.chkBreak2)
        Me.GroupBox3.Controls.Add(Me.chkBreak1)
        Me.GroupBox3.Controls.Add(Me.lbNightTime)
        Me.GroupBox3.Controls.Add(Me.lbOverTime)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.lbWorkTime)
        Me.GroupBox3.Controls.Add(Me.lbWT)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 189)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(330, 280)
        Me.GroupBox3.TabIndex = 46
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "時間帯"
        '
        'lbB6
        '
        Me.lbB6.AutoSize = True
        Me.lbB6.Location = New System.Drawing.Point(235, 253)
        Me.lbB6.Name = "lbB6"
        Me.lbB6.Size = New System.Drawing.Size(17, 12)
        Me.lbB6.TabIndex = 55
        Me.lbB6.Text = "～"
        '
        'lbB5
        '
        Me.lbB5.AutoSize = True
        Me.lbB5.Location = New System.Drawing.Point(235, 228)
        Me.lbB5.Name = "lbB5"
        Me.lbB5.Size = New System.Drawing.Size(17, 12)
        Me.lbB5.TabIndex = 54
        Me.lbB5.Text = "～"
        '
        'lbB4
        '
        Me.lbB4.AutoSize = True
        Me.lbB4.Location = New System.Drawing.Point(235, 203)
        Me.lbB4.Name = "lbB4"
        Me.lbB4.Size = New System.Drawing.Size(17, 12)
        Me.lbB4.TabIndex = 53
        Me.lbB4.Text = "～"
        '
        'lbB3
        '
        Me.lbB3.AutoSize = True
        Me.lbB3.Location = New System.Drawing.Point(235, 178)
        Me.lbB3.Name = "lbB3"
        Me.lbB3.Size = New System.Drawing.Size(17, 12)
        Me.lbB3.TabIndex = 52
        Me.lbB3.Text = "～"
        '
        'lbB2
        '
        Me.lbB2.AutoSize = True
        Me.lbB2.Location = New System.Drawing.Point(235, 153)
        Me.lbB2.Name = "lbB2"
        Me.lbB2.Size = New System.Drawing.Size(17, 12)
        Me.lbB2.TabIndex = 51
        Me.lbB2.Text = "～"
        '
        'lbB1
        '
        Me.lbB1.AutoSize = True
        Me.lbB1.Location = New System.Drawing.Point(235, 128)
        Me.lbB1.Name = "lbB1"
        Me.lbB1.Size = New System.Drawing.Size(17, 12)
        Me.lbB1.TabIndex = 50
        Me.lbB1.Text = "～"
        '
        'lbNT
        '
        Me.lbNT.AutoSize = True
        Me.lbNT.Location = New System.Drawing.Point(235, 84)
        Me.lbNT.Name = "lbNT"
        Me.lbNT.Size = New System.Drawing.Size(17, 12)
        Me.lbNT.TabIndex = 49
        Me.lbNT.Text = "～"
        '
        'lbOT
        '
        Me.lbOT.AutoSize = True
        Me.lbOT.Location = New System.Drawing.Point(235, 59)
        Me.lbOT.Name = "lbOT"
        Me.lbOT.Size = New System.Drawing.Size(17, 12)
        Me.lbOT.TabIndex = 48
        Me.lbOT.Text = "～"
        '
        'GroupBox4
        '
        Me.GroupBox4.Location = New System.Drawing.Point(13, 110)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(303, 2)
        Me.GroupBox4.TabIndex = 43
        Me.GroupBox4.TabStop = False
        '
        'cboBreakEnd6
        '
        Me.cboBreakEnd6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBreakEnd6.FormattingEnabled = True
        Me.cboBreakEnd6.Items.AddRange(New Object() {"0:00", "0:30", "1:00", "1:30", "2:00", "2:30", "3:00", "3:30", "4:00", "4:30", "5:00", "5:30", "6:00", "6:30", "7:00", "7:30", "8:00", "8:30", "9:00", "9:30", "10:00", "10:30", "11:00", "11:30", "12:00", "12:30", "13:00", "13:30", "14:00", "14:30", "15:00", "15:30", "16:00", "16:30", "17:00", "17:30", "18:00", "18:30", "19:00", "19:30", "20:00", "20:30", "21:00", "21:30", "22:00", "22:30", "23:00", "23:30"})
        Me.cboBreakEnd6.Location = New System.Drawing.Point(252, 249)
        Me.cboBreakEnd6.MaxDropDownItems = 16
        Me.cboBreakEnd6.Name = "cboBreakEnd6"
        Me.cboBreakEnd6.Size = New System.Drawing.Size(61, 20)
        Me.cboBreakEnd6.TabIndex = 42
        '
        'cboBreakBegin6
        '
        Me.cboBreakBegin6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBreakBegin6.FormattingEnabled = True
        Me.cboBreakBegin6.Items.AddRange(New Object() {"0:00", "0:30", "1:00", "1:30", "2:00", "2:30", "3:00", "3:30", "4:00", "4:30", "5:00", "5:30", "6:00", "6:30", "7:00", "7:30", "8:00", "8:30", "9:00", "9:30", "10:00", "10:30", "11:00", "11:30", "12:00", "12:30", "13:00", "13:30", "14:00", "14:30", "15:00", "15:30", "16:00", "16:30", "17:00", "17:30", "18:00", "18:30", "19:00", "19:30", "20:00", "20:30", "21:00", "21:30", "22:00", "22:30", "23:00", "23:30"})
        Me.cboBreakBegin6.Location = New System.Drawing.Point(173, 249)
        Me.cboBreakBegin6.MaxDropDownItems = 16
        Me.cboBreakBegin6.Name = "cboBreakBegin6"
        Me.cboBreakBegin6.Size = New System.Drawing.Size(61, 20)
        Me.cboBreakBegin6.TabIndex = 41
        '
        'cboBreakEnd5
        '
        Me.cboBreakEnd5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBreakEnd5.FormattingEnabled = True
        Me.cboBreakEnd5.Items.AddRange(New Object() {"0:00", "0:30", "1:00", "1:30", "2:00", "2:30", "3:00", "3:30", "4:00", "4:30", "5:00", "5:30", "6:00", "6:30", "7:00", "7:30", "8:00", "8:30", "9:00", "9:30", "10:00", "10:30", "11:00", "11:30", "12:00", "12:30", "13:00", "13:30", "14:00", "14:30", "15:00", "15:30", "16:00", "16:30", "17:00", "17:30", "18:00", "18:30", "19:00", "19:30", "20:00", "20:30", "21:00", "21:30", "22:00", "22:30", "23:00", "23:30"})
        Me.cboBreakEnd5.Location = New System.Drawing.Point(252, 224)
        Me.cboBreakEnd5.MaxDropDownItems = 16
        Me.cboBreakEnd5.Name = "cboBreakEnd5"
        Me.cboBreakEnd5.Size = New System.Drawing.Size(61, 20)
        Me.cboBreakEnd5.TabIndex = 39
        '
        'cboBreakBegin5
        '
        Me.cboBreakBegin5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBreakBegin5.FormattingEnabled = True
        Me.cboBreakBegin5.Items.AddRange(New Object() {"0:00", "0:30", "1:00", "1:30", "2:00", "2:30", "3:00", "3:30", "4:00", "4:30", "5:00", "5:30", "6:00", "6:30", "7:00", "7:30", "8:00", "8:30", "9:00", "9:30", "10:00", "10:30", "11:00", "11:30", "12:00", "12:30", "13:00", "13:30", "14:00", "14:30", "15:00", "15:30", "16:00", "16:30", "17:00", "17:30", "18:00", "18:30", "19:00", "19:30", "20:00", "20:30", "21:00", "21:30", "22:00", "22:30", "23:00", "23:30"})
        Me.cboBreakBegin5.Location = New System.Drawing.Point(173, 224)
        Me.cboBreakBegin5.MaxDropDownItems = 16
        Me.cboBreakBegin5.Name = "cboBreakBegin5"
        Me.cboBreakBegin5.Size = New System.Drawing.Size(61, 20)
        Me.cboBreakBegin5.TabIndex = 38
        '
        'cboBreakEnd4
        '
        Me.cboBreakEnd4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBreakEnd4.FormattingEnabled = True
        Me.cboBreakEnd4.Items.AddRange(New Object() {"0:00", "0:30", "1:00", "1:30", "2:00", "2:30", "3:00", "3:30", "4:00", "4:30", "5:00", "5:30", "6:00", "6:30", "7:00", "7:30", "8:00", "8:30", "9:00", "9:30", "10:00", "10:30", "11:00", "11:30", "12:00", "12:30", "13:00", "13:30", "14:00", "14:30", "15:00", "15:30", "16:00", "16:30", "17:00", "17:30", "18:00", "18:30", "19:00", "19:30", "20:00", "20:30", "21:00", "21:30", "22:00", "22:30", "23:00", "23:30"})
        Me.cboBreakEnd4.Location = New System.Drawing.Point(252, 199)
        Me.cboBreakEnd4.MaxDropDownItems = 16
        Me.cboBreakEnd4.Name = "cboBreakEnd4"
        Me.cboBreakEnd4.Size = New System.Drawing.Size(61, 20)
        Me.cboBreakEnd4.TabIndex = 36
        '
        'cboBreakBegin4
        '
        Me.cboBreakBegin4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBreakBegin4.FormattingEnabled = True
        Me.cboBreakBegin4.Items.AddRange(New Object() {"0:00", "0:30", "1:00", "1:30", "2:00", "2:30", "3:00", "3:30", "4:00", "4:30", "5:00", "5:30", "6:00", "6:30", "7:00", "7:30", "8:00", "8:30", "9:00", "9:30", "10:00", "10:30", "11:00", "11:30", "12:00", "12:30", "13:00", "13:30", "14:00", "14:30", "15:00", "15:30", "16:00", "16:30", "17:00", "17:30", "18:00", "18:30", "19:00", "19:30", "20:00", "20:30", "21:00", "21:30", "22:00", "22:30", "23:00", "23:30"})
        Me.cboBreakBegin4.Location = New System.Drawing.Point(173, 199)
        Me.cboBreakBegin4.MaxDropDownItems = 16
        Me.cboBreakBegin4.Name = "cboBreakBegin4"
        Me.cboBreakBegin4.Size = New System.Drawing.Size(61, 20)
        Me.cboBreakBegin4.TabIndex = 35
        '
        'cboBreakEnd3
        '
        Me.cboBreakEnd3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBreakEnd3.FormattingEnabled = True
        Me.cboBreakEnd3.Items.AddRange(New Object() {"0:00", "0:30", "1:00", "1:30", "2:00", "2:30", "3:00", "3:30", "4:00", "4:30", "5:00", "5:30", "6:00", "6:30", "7:00", "7:30", "8:00", "8:30", "9:00", "9:30", "10:00", "10:30", "11:00", "11:30", "12:00", "12:30", "13:00", "13:30", "14:00", "14:30", "15:00", "15:30", "16:00", "16:30", "17:00", "17:30", "18:00", "18:30", "19:00", "19:30", "20:00", "20:30", "21:00", "21:30", "22:00", "22:30", "23:00", "23:30"})
        Me.cboBreakEnd3.Location = New System.Drawing.Point(252, 174)
        Me.cboBreakEnd3.MaxDropDownItems = 16
        Me.cboBreakEnd3.Name = "cboBreakEnd3"
        Me.cboBreakEnd3.Size = New System.Drawing.Size(61, 20)
        Me.cboBreakEnd3.TabIndex = 33
        '
        'cboBreakBegin3
        '
        Me.cboBreakBegin3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBreakBegin3.FormattingEnabled = True
        Me.cboBreakBegin3.Items.AddRange(New Object() {"0:00", "0:30", "1:00", "1:30", "2:00", "2:30", "3:00", "3:30", "4:00", "4:30", "5:00", "5:30", "6:00", "6:30", "7:00", "7:30", "8:00", "8:30", "9:00", "9:30", "10:00", "10:30", "11:00", "11:30", "12:00", "12:30", "13:00", "13:30", "14:00", "14:30", "15:00", "15:30", "16:00", "16:30", "17:00", "17:30", "18:00", "18:30", "19:00", "19:30", "20:00", "20:30", "21:00", "21:30", "22:00", "22:30", "23:00", "23:30"})
        Me.cboBreakBegin3.Location = New System.Drawing.Point(173, 174)
        Me.cboBreakBegin3.MaxDropDownItems = 16
        Me.cboBreakBegin3.Name = "cboBreakBegin3"
        Me.cboBreakBegin3.Size = New System.Drawing.Size(61, 20)
        Me.cboBreakBegin3.TabIndex = 32
        '
        'cboBreakEnd2
        '
        Me.cboBreakEnd2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBreakEnd2.FormattingEnabled = True
        Me.cboBreakEnd2.Items.AddRange(New Object() {"0:00", "0:30", "1:00", "1:30", "2:00", "2:30", "3:00", "3:30", "4:00", "4:30", "5:00", "5:30", "6:00", "6:30", "7:00", "7:30", "8:00", "8:30", "9:00", "9:30", "10:00", "10:30", "11:00", "11:30", "12:00", "12:30", "13:00", "13:30", "14:00", "14:30", "15:00", "15:30", "16:00", "16:30", "17:00", "17:30", "18:00", "18:30", "19:00", "19:30", "20:00", "20:30", "21:00", "21:30", "22:00", "22:30", "23:00", "23:30"})
        Me.cboBreakEnd2.Location = New System.Drawing.Point(252, 149)
        Me.cboBreakEnd2.MaxDropDownItems = 16
        Me.cboBreakEnd2.Name = "cboBreakEnd2"
        Me.cboBreakEnd2.Size = New System.Drawing.Size(61, 20)
        Me.cboBreakEnd2.TabIndex = 30
        '
        'cboBreakBegin2
        '
        Me.cboBreakBegin2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBreakBegin2.FormattingEnabled = True
        Me.cboBreakBegin2.Items.AddRange(New Object() {"0:00", "0:30", "1:00", "1:30", "2:00", "2:30", "3:00", "3:30", "4:00", "4:30", "5:00", "5:30", "6:00", "6:30", "7:00", "7:30", "8:00", "8:30", "9:00", "9:30", "10:00", "10:30", "11:00", "11:30", "12:00", "12:30", "13:00", "13:30", "14:00", "14:30", "15:00", "15:30", "16:00", "16:30", "17:00", "17:30", "18:00", "18:30", "19:00", "19:30", "20:00", "20:30", "21:00", "21:30", "22:00", "22:30", "23:00", "23:30"})
        Me.cboBreakBegin2.Location = New System.Drawing.Point(173, 149)
        Me.cboBreakBegin2.MaxDropDownItems = 16
        Me.cboBreakBegin2.Name = "cboBreakBegin2"
        Me.cboBreakBegin2.Size = New System.Drawing.Size(61, 20)
        Me.cboBreakBegin2.TabIndex = 29
        '
        'cboBreakEnd1
        '
        Me.cboBreakEnd1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBreakEnd1.FormattingEnabled = True
        Me.cboBreakEnd1.Items.AddRange(New Object() {"0:00", "0:30", "1:00", "1:30", "2:00", "2:30", "3:00", "3:30", "4:00", "4:30", "5:00", "5:30", "6:00", "6:30", "7:00", "7:30", "8:00", "8:30", "9:00", "9:30", "10:00", "10:30", "11:00", "11:30", "12:00", "12:30", "13:00", "13:30", "14:00", "14:30", "15:00", "15:30", "16:00", "16:30", "17:00", "17:30", "18:00", "18:30", "19:00", "19:30", "20:00", "20:30", "21:00", "21:30", "22:00", "22:30", "23:00", "23:30"})
        Me.cboBreakEnd1.Location = New System.Drawing.Point(252, 124)
        Me.cboBreakEnd1.MaxDropDownItems = 16
        Me.cboBreakEnd1.Name = "cboBreakEnd1"
        Me.cboBreakEnd1.Size = New System.Drawing.Size(61, 20)
        Me.cboBreakEnd1.TabIndex = 27
        '
        'cboBreakBegin1
        '
        Me.cboBreakBegin1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBreakBegin1.FormattingEnabled = True
        Me.cboBreakBegin1.Items.AddRange(New Object() {"0:00", "0:30", "1:00", "1:30", "2:00", "2:30", "3:00", "3:30", "4:00", "4:30", "5:00", "5:30", "6:00", "6:30", "7:00", "7:30", "8:00", "8:30", "9:00", "9:30", "10:00", "10:30", "11:00", "11:30", "12:00", "12:30", "13:00", "13:30", "14:00", "14:30", "15:00", "15:30", "16:00", "16:30", "17:00", "17:30", "18:00", "18:30", "19:00", "19:30", "20:00", "20:30", "21:00", "21:30", "22:00", "22:30", "23:00", "23:30"})
        Me.cboBreakBegin1.Location = New System.Drawing.Point(173, 124)
        Me.cboBreakBegin1.MaxDropDownItems = 16
        Me.cboBreakBegin1.Name = "cboBreakBegin1"
        Me.cboBreakBegin1.Size = New System.Drawing.Size(61, 20)
        Me.cboBreakBegin1.TabIndex = 26
        '
        'cboNightEnd
        '
        Me.cboNightEnd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNightEnd.FormattingEnabled = True
        Me.cboNightEnd.Items.AddRange(New Object() {"0:00", "0:30", "1:00", "1:30", "2:00", "2:30", "3:00", "3:30", "4:00", "4:30", "5:00", "5:30", "6:00", "6:30", "7:00", "7:30", "8:00", "8:30", "9:00", "9:30", "10:00", "10:30", "11:00", "11:30", "12:00", "12:30", "13:00", "13:30", "14:00", "14:30", "15:00", "15:30", "16:00", "16:30", "17:00", "17:30", "18:00", "18:30", "19:00", "19:30", "20:00", "20:30", "21:00", "21:30", "22:00", "22:30", "23:00", "23:30"})
        Me.cboNightEnd.Location = New System.Drawing.Point(252, 80)
        Me.cboNightEnd.MaxDropDownItems = 16
        Me.cboNightEnd.Name = "cboNightEnd"
        Me.cboNightEnd.Size = New System.Drawing.Size(61, 20)
        Me.cboNightEnd.TabIndex = 24
        '
        'cboNightBegin
        '
        Me.cboNightBegin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNightBegin.FormattingEnabled = True
        Me.cboNightBegin.Items.AddRange(New Object() {"0:00", "0:30", "1:00", "1:30", "2:00", "2:30", "3:00", "3:30", "4:00", "4:30", "5:00", "5:30", "6:00", "6:30", "7:00", "7:30", "8:00", "8:30", "9:00", "9:30", "10:00", "10:30", "11:00", "11:30", "12:00", "12:30", "13:00", "13:30", "14:00", "14:30", "15:00", "15:30", "16:00", "16:30", "17:00", "17:30", "18:00", "18:30", "19:00", "19:30", "20:00", "20:30", "21:00", "21:30", "22:00", "22:30", "23:00", "23:30"})
        Me.cboNightBegin.Location = New System.Drawing.Point(173, 80)
        Me.cboNightBegin.MaxDropDownItems = 16
        Me.cboNightBegin.Name = "cboNightBegin"
        Me.cboNightBegin.Size = New System.Drawing.Size(61, 20)
        Me.cboNightBegin.TabIndex = 23
        '
        'cboOverEnd
        '
        Me.cboOverEnd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOverEnd.FormattingEnabled = True
        Me.cboOverEnd.Items.AddRange(New Object() {"0:00", "0:30", "1:00", "1:30", "2:00", "2:30", "3:00", "3:30", "4:00", "4:30", "5:00", "5:30", "6:00", "6:30", "7:00", "7:30", "8:00", "8:30", "9:00", "9:30", "10:00", "10:30", "11:00", "11:30", "12:00", "12:30", "13:00", "13:30", "14:00", "14:30", "15:00", "15:30", "16:00", "16:30", "17:00", "17:30", "18:00", "18:30", "19:00", "19:30", "20:00", "20:30", "21:00", "21:30", "22:00", "22:30", "23:00", "23:30"})
        Me.cboOverEnd.Location = New System.Drawing.Point(252, 55)
        Me.cboOverEnd.MaxDropDownItems = 16
        Me.cboOverEnd.Name = "cboOverEnd"
        Me.cboOverEnd.Size = New System.Drawing.Size(61, 20)
        Me.cboOverEnd.TabIndex = 21
        '
        'cboOverBegin
        '
        Me.cboOverBegin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOverBegin.FormattingEnabled = True
        Me.cboOverBegin.Items.AddRange(New Object() {"0:00", "0:30", "1:00", "1:30", "2:00", "2:30", "3:00", "3:30", "4:00", "4:30", "5:00", "5:30", "6:00", "6:30", "7:00", "7:30", "8:00", "8:30", "9:00", "9:30", "10:00", "10:30", "11:00", "11:30", "12:00", "12:30", "13:00", "13:30", "14:00", "14:30", "15:00", "15:30", "16:00", "16:30", "17:00", "17:30", "18:00", "18:30", "19:00", "19:30", "20:00", "20:30", "21:00", "21:30", "22:00", "22:30", "23:00", "23:30"})
        Me.cboOverBegin.Location = New System.Drawing.Point(173, 55)
        Me.cboOverBegin.MaxDropDownItems = 16
        Me.cboOverBegin.Name = "cboOverBegin"
        Me.cboOverBegin.Size = New System.Drawing.Size(61, 20)
        Me.cboOverBegin.TabIndex = 20
        '
        'cboWorkEnd
        '
        Me.cboWorkEnd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWorkEnd.FormattingEnabled = True
        Me.cboWorkEnd.Items.AddRange(New Object() {"0:00", "0:30", "1:00", "1:30", "2:00", "2:30", "3:00", "3:30", "4:00", "4:30", "5:00", "5:30", "6:00", "6:30", "7:00", "7:30", "8:00", "8:30", "9:00", "9:30", "10:00", "10:30", "11:00", "11:30", "12:00", "12:30", "13:00", "13:30", "14:00", "14:30", "15:00", "15:30", "16:00", "16:30", "17:00", "17:30", "18:00", "18:30", "19:00", "19:30", "20:00", "20:30", "21:00", "21:30", "22:00", "22:30", "23:00", "23:30"})
        Me.cboWorkEnd.Location = New System.Drawing.Point(252, 30)
        Me.cboWorkEnd.MaxDropDownItems = 16
        Me.cboWorkEnd.Name = "cboWorkEnd"
        Me.cboWorkEnd.Size = New System.Drawing.Size(61, 20)
        Me.cboWorkEnd.TabIndex = 18
        '
        'cboWorkBegin
        '
        Me.cboWorkBegin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWorkBegin.FormattingEnabled = True
        Me.cboWorkBegin.Items.AddRange(New Object() {"0:00", "0:30", "1:00", "1:30", "2:00", "2:30", "3:00", "3:30", "4:00", "4:30", "5:00", "5:30", "6:00", "6:30", "7:00", "7:30", "8:00", "8:30", "9:00", "9:30", "10:00", "10:30", "11:00", "11:30", "12:00", "12:30", "13:00", "13:30", "14:00", "14:30", "15:00", "15:30", "16:00", "16:30", "17:00", "17:30", "18:00", "18:30", "19:00", "19:30", "20:00", "20:30", "21:00", "21:30", "22:00", "22:30", "23:00", "23:30"})
        Me.cboWorkBegin.Location = New System.Drawing.Point(173, 30)
        Me.cboWorkBegin.MaxDropDownItems = 16
        Me.cboWorkBegin.Name = "cboWorkBegin"
        Me.cboWorkBegin.Size = New System.Drawing.Size(61, 20)
        Me.cboWorkBegin.TabIndex = 17
        '
        'lbWT
        '
        Me.lbWT.AutoSize = True
        Me.lbWT.Location = New System.Drawing.Point(235, 34)
        Me.lbWT.Name = "lbWT"
        Me.lbWT.Size = New System.Drawing.Size(17, 12)
        Me.lbWT.TabIndex = 47
        Me.lbWT.Text = "～"
        '
        'frmSetting
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(354, 519)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSetting"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "勤怠管理の基本設定"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents txtNo As System.Windows.Forms.TextBox
    Friend WithEvents lbNo As System.Windows.Forms.Label
    Friend WithEvents lbName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboTimeUnit As System.Windows.Forms.ComboBox
    Friend WithEvents lblUnit As System.Windows.Forms.Label
    Friend WithEvents lbBorder As System.Windows.Forms.Label
    Friend WithEvents lbWorkTime As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lbOverTime As System.Windows.Forms.Label
    Friend WithEvents lbNightTime As System.Windows.Forms.Label
    Friend WithEvents chkBreak1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkBreak2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkBreak3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkBreak4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkBreak5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkBreak6 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lbStandardTime As System.Windows.Forms.Label
    Friend WithEvents cboWorkTimeMinute As System.Windows.Forms.ComboBox
    Friend WithEvents cboWorkTimeHour As System.Windows.Forms.ComboBox
    Friend WithEvents cboBorderTime As System.Windows.Forms.ComboBox
    Friend WithEvents cboWorkBegin As System.Windows.Forms.ComboBox
    Friend WithEvents cboOverBegin As System.Windows.Forms.ComboBox
    Friend WithEvents cboWorkEnd As System.Windows.Forms.ComboBox
    Friend WithEvents cboBreakEnd3 As System.Windows.Forms.ComboBox
    Friend WithEvents cboBreakBegin3 As System.Windows.Forms.ComboBox
    Friend WithEvents cboBreakEnd2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboBreakBegin2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboBreakEnd1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboBreakBegin1 As System.Windows.Forms.ComboBox
    Friend WithEvents cboNightEnd As System.Windows.Forms.ComboBox
    Friend WithEvents cboNightBegin As System.Windows.Forms.ComboBox
    Friend WithEvents cboOverEnd As System.Windows.Forms.ComboBox
    Friend WithEvents cboBreakEnd6 As System.Windows.Forms.ComboBox
    Friend WithEvents cboBreakBegin6 As System.Windows.Forms.ComboBox
    Friend WithEvents cboBreakEnd5 As System.Windows.Forms.ComboBox
    Friend WithEvents cboBreakBegin5 As System.Windows.Forms.ComboBox
    Friend WithEvents cboBreakEnd4 As System.Windows.Forms.ComboBox
    Friend WithEvents cboBreakBegin4 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents lbB6 As System.Windows.Forms.Label
    Friend WithEvents lbB5 As System.Windows.Forms.Label
    Friend WithEvents lbB4 As System.Windows.Forms.Label
    Friend WithEvents lbB3 As System.Windows.Forms.Label
    Friend WithEvents lbB2 As System.Windows.Forms.Label
    Friend WithEvents lbB1 As System.Windows.Forms.Label
    Friend WithEvents lbNT As System.Windows.Forms.Label
    Friend WithEvents lbOT As System.Windows.Forms.Label
    Friend WithEvents lbWT As System.Windows.Forms.Label

End Class
