<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.lvMain = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader()
        Me.mnuMain = New System.Windows.Forms.MenuStrip()
        Me.miTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.miSetting = New System.Windows.Forms.ToolStripMenuItem()
        Me.miTool_Save = New System.Windows.Forms.ToolStripMenuItem()
        Me.miTool_Close = New System.Windows.Forms.ToolStripMenuItem()
        Me.miPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.miPrint_Print = New System.Windows.Forms.ToolStripMenuItem()
        Me.miVersion = New System.Windows.Forms.ToolStripMenuItem()
        Me.miVersion_Version = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdClear = New System.Windows.Forms.Button()
        Me.ssMain = New System.Windows.Forms.StatusStrip()
        Me.ssStaffName = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ssStaffNum = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtOff3 = New System.Windows.Forms.TextBox()
        Me.txtOff2 = New System.Windows.Forms.TextBox()
        Me.txtOff1 = New System.Windows.Forms.TextBox()
        Me.txtWorkTotal = New System.Windows.Forms.TextBox()
        Me.txtOverTotal = New System.Windows.Forms.TextBox()
        Me.txtNightTotal = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtMonth = New System.Windows.Forms.TextBox()
        Me.txtYear = New System.Windows.Forms.TextBox()
        Me.btnGo = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnPrev = New System.Windows.Forms.Button()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnThisMonth = New System.Windows.Forms.Button()
        Me.mnuMain.SuspendLayout()
        Me.ssMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'lvMain
        '
        Me.lvMain.BackColor = System.Drawing.SystemColors.Window
        Me.lvMain.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10})
        Me.lvMain.FullRowSelect = True
        Me.lvMain.GridLines = True
        Me.lvMain.Location = New System.Drawing.Point(18, 53)
        Me.lvMain.MultiSelect = False
        Me.lvMain.Name = "lvMain"
        Me.lvMain.Size = New System.Drawing.Size(640, 433)
        Me.lvMain.TabIndex = 0
        Me.lvMain.UseCompatibleStateImageBehavior = False
        Me.lvMain.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "日付"
        Me.ColumnHeader1.Width = 40
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "出社時刻"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader2.Width = 64
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "退社時刻"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader3.Width = 64
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "労働時間"
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader4.Width = 64
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "残業時間"
        Me.ColumnHeader5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader5.Width = 64
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "深夜残業"
        Me.ColumnHeader6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader6.Width = 64
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "有休"
        Me.ColumnHeader7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader7.Width = 40
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "代休"
        Me.ColumnHeader8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader8.Width = 40
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "欠勤"
        Me.ColumnHeader9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader9.Width = 40
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "備考"
        Me.ColumnHeader10.Width = 146
        '
        'mnuMain
        '
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miTool, Me.miPrint, Me.miVersion})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(672, 24)
        Me.mnuMain.TabIndex = 6
        Me.mnuMain.Text = "MenuStrip1"
        '
        'miTool
        '
        Me.miTool.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miSetting, Me.miTool_Save, Me.miTool_Close})
        Me.miTool.Name = "miTool"
        Me.miTool.Size = New System.Drawing.Size(61, 20)
        Me.miTool.Text = "ツール(&T)"
        '
        'miSetting
        '
        Me.miSetting.Name = "miSetting"
        Me.miSetting.Size = New System.Drawing.Size(155, 22)
        Me.miSetting.Text = "基本設定(&I)..."
        '
        'miTool_Save
        '
        Me.miTool_Save.Name = "miTool_Save"
        Me.miTool_Save.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.miTool_Save.Size = New System.Drawing.Size(155, 22)
        Me.miTool_Save.Text = "保存(&S)"
        '
        'miTool_Close
        '
        Me.miTool_Close.Name = "miTool_Close"
        Me.miTool_Close.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.miTool_Close.Size = New System.Drawing.Size(155, 22)
        Me.miTool_Close.Text = "閉じる(&C)"
        '
        'miPrint
        '
        Me.miPrint.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miPrint_Print})
        Me.miPrint.Name = "miPrint"
        Me.miPrint.Size = New System.Drawing.Size(56, 20)
        Me.miPrint.Text = "印刷(&P)"
        '
        'miPrint_Print
        '
        Me.miPrint_Print.Name = "miPrint_Print"
        Me.miPrint_Print.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.miPrint_Print.Size = New System.Drawing.Size(152, 22)
        Me.miPrint_Print.Text = "印刷(&P)..."
        '
        'miVersion
        '
        Me.miVersion.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.miVersion_Version})
        Me.miVersion.Name = "miVersion"
        Me.miVersion.Size = New System.Drawing.Size(78, 20)
        Me.miVersion.Text = "バージョン(&V)"
        '
        'miVersion_Version
        '
        Me.miVersion_Version.Name = "miVersion_Version"
        Me.miVersion_Version.Size = New System.Drawing.Size(161, 22)
        Me.miVersion_Version.Text = "バージョン情報(&A)..."
        '
        'cmdClear
        '
        Me.cmdClear.Location = New System.Drawing.Point(545, 28)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(109, 22)
        Me.cmdClear.TabIndex = 6
        Me.cmdClear.Text = "データのクリア(&C)"
        Me.cmdClear.UseVisualStyleBackColor = True
        '
        'ssMain
        '
        Me.ssMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ssStaffName, Me.ssStaffNum})
        Me.ssMain.Location = New System.Drawing.Point(0, 522)
        Me.ssMain.Name = "ssMain"
        Me.ssMain.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ssMain.Size = New System.Drawing.Size(672, 22)
        Me.ssMain.SizingGrip = False
        Me.ssMain.TabIndex = 10
        Me.ssMain.Text = "StatusStrip1"
        '
        'ssStaffName
        '
        Me.ssStaffName.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ssStaffName.Name = "ssStaffName"
        Me.ssStaffName.Size = New System.Drawing.Size(71, 17)
        Me.ssStaffName.Text = "氏名：        "
        '
        'ssStaffNum
        '
        Me.ssStaffNum.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ssStaffNum.Name = "ssStaffNum"
        Me.ssStaffNum.Size = New System.Drawing.Size(79, 17)
        Me.ssStaffNum.Text = "社員番号：    "
        '
        'txtOff3
        '
        Me.txtOff3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtOff3.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtOff3.Location = New System.Drawing.Point(626, 497)
        Me.txtOff3.Name = "txtOff3"
        Me.txtOff3.ReadOnly = True
        Me.txtOff3.Size = New System.Drawing.Size(30, 15)
        Me.txtOff3.TabIndex = 44
        Me.txtOff3.TabStop = False
        '
        'txtOff2
        '
        Me.txtOff2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtOff2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtOff2.Location = New System.Drawing.Point(532, 497)
        Me.txtOff2.Name = "txtOff2"
        Me.txtOff2.ReadOnly = True
        Me.txtOff2.Size = New System.Drawing.Size(30, 15)
        Me.txtOff2.TabIndex = 42
        Me.txtOff2.TabStop = False
        '
        'txtOff1
        '
        Me.txtOff1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtOff1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtOff1.Location = New System.Drawing.Point(441, 497)
        Me.txtOff1.Name = "txtOff1"
        Me.txtOff1.ReadOnly = True
        Me.txtOff1.Size = New System.Drawing.Size(30, 15)
        Me.txtOff1.TabIndex = 40
        Me.txtOff1.TabStop = False
        '
        'txtWorkTotal
        '
        Me.txtWorkTotal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtWorkTotal.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtWorkTotal.Location = New System.Drawing.Point(109, 497)
        Me.txtWorkTotal.Name = "txtWorkTotal"
        Me.txtWorkTotal.ReadOnly = True
        Me.txtWorkTotal.Size = New System.Drawing.Size(50, 15)
        Me.txtWorkTotal.TabIndex = 34
        Me.txtWorkTotal.TabStop = False
        '
        'txtOverTotal
        '
        Me.txtOverTotal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtOverTotal.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtOverTotal.Location = New System.Drawing.Point(218, 497)
        Me.txtOverTotal.Name = "txtOverTotal"
        Me.txtOverTotal.ReadOnly = True
        Me.txtOverTotal.Size = New System.Drawing.Size(50, 15)
        Me.txtOverTotal.TabIndex = 36
        Me.txtOverTotal.TabStop = False
        '
        'txtNightTotal
        '
        Me.txtNightTotal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNightTotal.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNightTotal.Location = New System.Drawing.Point(328, 497)
        Me.txtNightTotal.Name = "txtNightTotal"
        Me.txtNightTotal.ReadOnly = True
        Me.txtNightTotal.Size = New System.Drawing.Size(50, 15)
        Me.txtNightTotal.TabIndex = 38
        Me.txtNightTotal.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(16, 516)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(643, 2)
        Me.GroupBox1.TabIndex = 46
        Me.GroupBox1.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(569, 499)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(59, 12)
        Me.Label12.TabIndex = 45
        Me.Label12.Text = "欠勤日数："
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(475, 499)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(59, 12)
        Me.Label11.TabIndex = 43
        Me.Label11.Text = "代休日数："
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(384, 499)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(59, 12)
        Me.Label10.TabIndex = 41
        Me.Label10.Text = "有休日数："
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(272, 499)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 12)
        Me.Label9.TabIndex = 39
        Me.Label9.Text = "深夜残業："
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(162, 499)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(59, 12)
        Me.Label8.TabIndex = 37
        Me.Label8.Text = "残業時間："
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(53, 499)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 12)
        Me.Label7.TabIndex = 35
        Me.Label7.Text = "労働時間："
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(14, 499)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 12)
        Me.Label6.TabIndex = 33
        Me.Label6.Text = "合計："
        '
        'txtMonth
        '
        Me.txtMonth.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMonth.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMonth.Location = New System.Drawing.Point(179, 31)
        Me.txtMonth.Name = "txtMonth"
        Me.txtMonth.ReadOnly = True
        Me.txtMonth.Size = New System.Drawing.Size(26, 15)
        Me.txtMonth.TabIndex = 31
        Me.txtMonth.TabStop = False
        Me.txtMonth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtYear
        '
        Me.txtYear.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtYear.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtYear.Location = New System.Drawing.Point(125, 31)
        Me.txtYear.Name = "txtYear"
        Me.txtYear.ReadOnly = True
        Me.txtYear.Size = New System.Drawing.Size(39, 15)
        Me.txtYear.TabIndex = 30
        Me.txtYear.TabStop = False
        Me.txtYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnGo
        '
        Me.btnGo.Location = New System.Drawing.Point(440, 28)
        Me.btnGo.Name = "btnGo"
        Me.btnGo.Size = New System.Drawing.Size(99, 22)
        Me.btnGo.TabIndex = 5
        Me.btnGo.Text = "月を選択(&S)..."
        Me.btnGo.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(205, 34)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 12)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "月"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(167, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 12)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "年"
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(16, 492)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(643, 2)
        Me.GroupBox2.TabIndex = 47
        Me.GroupBox2.TabStop = False
        '
        'btnPrev
        '
        Me.btnPrev.Location = New System.Drawing.Point(20, 28)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Size = New System.Drawing.Size(99, 22)
        Me.btnPrev.TabIndex = 2
        Me.btnPrev.Text = "<< 先月(&B)"
        Me.btnPrev.UseVisualStyleBackColor = True
        '
        'btnNext
        '
        Me.btnNext.Location = New System.Drawing.Point(230, 28)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(99, 22)
        Me.btnNext.TabIndex = 3
        Me.btnNext.Text = "来月(&N) >>"
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnThisMonth
        '
        Me.btnThisMonth.Location = New System.Drawing.Point(335, 28)
        Me.btnThisMonth.Name = "btnThisMonth"
        Me.btnThisMonth.Size = New System.Drawing.Size(99, 22)
        Me.btnThisMonth.TabIndex = 4
        Me.btnThisMonth.Text = "今月(&M)"
        Me.btnThisMonth.UseVisualStyleBackColor = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(672, 544)
        Me.Controls.Add(Me.btnThisMonth)
        Me.Controls.Add(Me.txtWorkTotal)
        Me.Controls.Add(Me.txtOverTotal)
        Me.Controls.Add(Me.txtNightTotal)
        Me.Controls.Add(Me.txtOff1)
        Me.Controls.Add(Me.txtOff3)
        Me.Controls.Add(Me.txtOff2)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnPrev)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ssMain)
        Me.Controls.Add(Me.mnuMain)
        Me.Controls.Add(Me.btnGo)
        Me.Controls.Add(Me.cmdClear)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtYear)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtMonth)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lvMain)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.mnuMain
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.Text = "勤怠管理(Sample)"
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.ssMain.ResumeLayout(False)
        Me.ssMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lvMain As System.Windows.Forms.ListView
    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents miTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miTool_Save As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miTool_Close As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miPrint_Print As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdClear As System.Windows.Forms.Button
    Friend WithEvents miVersion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents miVersion_Version As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ssMain As System.Windows.Forms.StatusStrip
    Friend WithEvents ssStaffNum As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ssStaffName As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnGo As System.Windows.Forms.Button
    Friend WithEvents txtMonth As System.Windows.Forms.TextBox
    Friend WithEvents txtYear As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtWorkTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtOff3 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtOff2 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtOff1 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtNightTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtOverTotal As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents miSetting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPrev As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnThisMonth As System.Windows.Forms.Button

End Class
