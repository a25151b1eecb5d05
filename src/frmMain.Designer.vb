<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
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

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.tlpMain = New System.Windows.Forms.TableLayoutPanel()
        Me.textsend = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Checkshow = New System.Windows.Forms.CheckBox()
        Me.CheckCR_LF = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Textinterval = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chk_while = New System.Windows.Forms.CheckBox()
        Me.chkhex = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cboflow = New System.Windows.Forms.ComboBox()
        Me.cboparity = New System.Windows.Forms.ComboBox()
        Me.cbostopbit = New System.Windows.Forms.ComboBox()
        Me.cbodatabit = New System.Windows.Forms.ComboBox()
        Me.cbobaud = New System.Windows.Forms.ComboBox()
        Me.cbocomname = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Bandrate = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnopen = New System.Windows.Forms.Button()
        Me.btnf5 = New System.Windows.Forms.Button()
        Me.clearsend = New System.Windows.Forms.Button()
        Me.btnsend = New System.Windows.Forms.Button()
        Me.gpRecv = New System.Windows.Forms.GroupBox()
        Me.textrevieve = New System.Windows.Forms.RichTextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Btnsaveat = New System.Windows.Forms.Button()
        Me.CR_LF = New System.Windows.Forms.CheckBox()
        Me.ats = New System.Windows.Forms.Button()
        Me.combats = New System.Windows.Forms.ComboBox()
        Me.at17 = New System.Windows.Forms.Button()
        Me.at16 = New System.Windows.Forms.Button()
        Me.at15 = New System.Windows.Forms.Button()
        Me.at14 = New System.Windows.Forms.Button()
        Me.at13 = New System.Windows.Forms.Button()
        Me.attext16 = New System.Windows.Forms.TextBox()
        Me.attext17 = New System.Windows.Forms.TextBox()
        Me.attext15 = New System.Windows.Forms.TextBox()
        Me.attext14 = New System.Windows.Forms.TextBox()
        Me.attext13 = New System.Windows.Forms.TextBox()
        Me.attext4 = New System.Windows.Forms.TextBox()
        Me.attext1 = New System.Windows.Forms.TextBox()
        Me.at11 = New System.Windows.Forms.Button()
        Me.at9 = New System.Windows.Forms.Button()
        Me.at12 = New System.Windows.Forms.Button()
        Me.attext2 = New System.Windows.Forms.TextBox()
        Me.attext12 = New System.Windows.Forms.TextBox()
        Me.at10 = New System.Windows.Forms.Button()
        Me.attext11 = New System.Windows.Forms.TextBox()
        Me.attext3 = New System.Windows.Forms.TextBox()
        Me.attext5 = New System.Windows.Forms.TextBox()
        Me.attext6 = New System.Windows.Forms.TextBox()
        Me.at2 = New System.Windows.Forms.Button()
        Me.attext7 = New System.Windows.Forms.TextBox()
        Me.at3 = New System.Windows.Forms.Button()
        Me.attext8 = New System.Windows.Forms.TextBox()
        Me.at4 = New System.Windows.Forms.Button()
        Me.attext9 = New System.Windows.Forms.TextBox()
        Me.at5 = New System.Windows.Forms.Button()
        Me.attext10 = New System.Windows.Forms.TextBox()
        Me.at6 = New System.Windows.Forms.Button()
        Me.at1 = New System.Windows.Forms.Button()
        Me.at7 = New System.Windows.Forms.Button()
        Me.at8 = New System.Windows.Forms.Button()
        Me.lblHide = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.COM = New System.IO.Ports.SerialPort(Me.components)
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.tmrTime = New System.Windows.Forms.Timer(Me.components)
        Me.tsslDate = New System.Windows.Forms.ToolStripStatusLabel()
        Me.send_num = New System.Windows.Forms.ToolStripStatusLabel()
        Me.recv_num = New System.Windows.Forms.ToolStripStatusLabel()
        Me.resettxrx = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tlpMain.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.gpRecv.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpMain
        '
        Me.tlpMain.ColumnCount = 5
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 178.0!))
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 325.0!))
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 8.0!))
        Me.tlpMain.Controls.Add(Me.textsend, 1, 3)
        Me.tlpMain.Controls.Add(Me.GroupBox3, 0, 1)
        Me.tlpMain.Controls.Add(Me.GroupBox1, 0, 0)
        Me.tlpMain.Controls.Add(Me.clearsend, 2, 4)
        Me.tlpMain.Controls.Add(Me.btnsend, 2, 3)
        Me.tlpMain.Controls.Add(Me.gpRecv, 1, 0)
        Me.tlpMain.Controls.Add(Me.GroupBox4, 3, 0)
        Me.tlpMain.Controls.Add(Me.lblHide, 4, 0)
        Me.tlpMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpMain.Location = New System.Drawing.Point(0, 0)
        Me.tlpMain.Name = "tlpMain"
        Me.tlpMain.RowCount = 5
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 251.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 202.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 28.0!))
        Me.tlpMain.Size = New System.Drawing.Size(778, 486)
        Me.tlpMain.TabIndex = 1
        '
        'textsend
        '
        Me.textsend.Dock = System.Windows.Forms.DockStyle.Fill
        Me.textsend.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textsend.Location = New System.Drawing.Point(182, 432)
        Me.textsend.Margin = New System.Windows.Forms.Padding(4)
        Me.textsend.Multiline = True
        Me.textsend.Name = "textsend"
        Me.tlpMain.SetRowSpan(Me.textsend, 2)
        Me.textsend.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.textsend.Size = New System.Drawing.Size(199, 50)
        Me.textsend.TabIndex = 58
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Checkshow)
        Me.GroupBox3.Controls.Add(Me.CheckCR_LF)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.Textinterval)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.chk_while)
        Me.GroupBox3.Controls.Add(Me.chkhex)
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GroupBox3.Location = New System.Drawing.Point(3, 254)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(172, 165)
        Me.GroupBox3.TabIndex = 54
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "接收/发送"
        '
        'Checkshow
        '
        Me.Checkshow.AutoSize = True
        Me.Checkshow.Location = New System.Drawing.Point(16, 20)
        Me.Checkshow.Name = "Checkshow"
        Me.Checkshow.Size = New System.Drawing.Size(72, 16)
        Me.Checkshow.TabIndex = 68
        Me.Checkshow.Text = "暂停显示"
        Me.Checkshow.UseVisualStyleBackColor = True
        '
        'CheckCR_LF
        '
        Me.CheckCR_LF.AutoSize = True
        Me.CheckCR_LF.Location = New System.Drawing.Point(16, 59)
        Me.CheckCR_LF.Name = "CheckCR_LF"
        Me.CheckCR_LF.Size = New System.Drawing.Size(126, 16)
        Me.CheckCR_LF.TabIndex = 67
        Me.CheckCR_LF.Text = "检测CR_LF($0D$0A)"
        Me.CheckCR_LF.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Menu
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label10.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label10.Location = New System.Drawing.Point(14, 129)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 12)
        Me.Label10.TabIndex = 28
        Me.Label10.Text = "清除接收"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("宋体", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label9.Location = New System.Drawing.Point(131, 104)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(23, 15)
        Me.Label9.TabIndex = 27
        Me.Label9.Text = "ms"
        '
        'Textinterval
        '
        Me.Textinterval.Font = New System.Drawing.Font("宋体", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Textinterval.Location = New System.Drawing.Point(82, 100)
        Me.Textinterval.Name = "Textinterval"
        Me.Textinterval.Size = New System.Drawing.Size(47, 25)
        Me.Textinterval.TabIndex = 26
        Me.Textinterval.Text = "1000"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label8.Location = New System.Drawing.Point(17, 106)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 12)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "发送间隔"
        '
        'chk_while
        '
        Me.chk_while.AutoSize = True
        Me.chk_while.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_while.Location = New System.Drawing.Point(16, 81)
        Me.chk_while.Name = "chk_while"
        Me.chk_while.Size = New System.Drawing.Size(96, 16)
        Me.chk_while.TabIndex = 24
        Me.chk_while.Text = "指令循环发送"
        Me.chk_while.UseVisualStyleBackColor = True
        '
        'chkhex
        '
        Me.chkhex.AutoSize = True
        Me.chkhex.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkhex.Location = New System.Drawing.Point(16, 39)
        Me.chkhex.Margin = New System.Windows.Forms.Padding(4)
        Me.chkhex.Name = "chkhex"
        Me.chkhex.Size = New System.Drawing.Size(96, 16)
        Me.chkhex.TabIndex = 22
        Me.chkhex.Text = "十六进制显示"
        Me.chkhex.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cboflow)
        Me.GroupBox1.Controls.Add(Me.cboparity)
        Me.GroupBox1.Controls.Add(Me.cbostopbit)
        Me.GroupBox1.Controls.Add(Me.cbodatabit)
        Me.GroupBox1.Controls.Add(Me.cbobaud)
        Me.GroupBox1.Controls.Add(Me.cbocomname)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Bandrate)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.btnopen)
        Me.GroupBox1.Controls.Add(Me.btnf5)
        Me.GroupBox1.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(172, 245)
        Me.GroupBox1.TabIndex = 52
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "串口配置"
        '
        'cboflow
        '
        Me.cboflow.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboflow.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboflow.FormattingEnabled = True
        Me.cboflow.Items.AddRange(New Object() {"NONE", "CTS/RTS", "XTS/OTS"})
        Me.cboflow.Location = New System.Drawing.Point(73, 174)
        Me.cboflow.Margin = New System.Windows.Forms.Padding(4)
        Me.cboflow.Name = "cboflow"
        Me.cboflow.Size = New System.Drawing.Size(93, 23)
        Me.cboflow.TabIndex = 8
        '
        'cboparity
        '
        Me.cboparity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboparity.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboparity.FormattingEnabled = True
        Me.cboparity.Items.AddRange(New Object() {"NONE", "EVEN", "Odd"})
        Me.cboparity.Location = New System.Drawing.Point(73, 143)
        Me.cboparity.Margin = New System.Windows.Forms.Padding(4)
        Me.cboparity.Name = "cboparity"
        Me.cboparity.Size = New System.Drawing.Size(92, 23)
        Me.cboparity.TabIndex = 9
        '
        'cbostopbit
        '
        Me.cbostopbit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbostopbit.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbostopbit.FormattingEnabled = True
        Me.cbostopbit.Items.AddRange(New Object() {"0", "1"})
        Me.cbostopbit.Location = New System.Drawing.Point(73, 112)
        Me.cbostopbit.Margin = New System.Windows.Forms.Padding(4)
        Me.cbostopbit.Name = "cbostopbit"
        Me.cbostopbit.Size = New System.Drawing.Size(93, 23)
        Me.cbostopbit.TabIndex = 10
        '
        'cbodatabit
        '
        Me.cbodatabit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbodatabit.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbodatabit.FormattingEnabled = True
        Me.cbodatabit.Items.AddRange(New Object() {"7", "8"})
        Me.cbodatabit.Location = New System.Drawing.Point(73, 81)
        Me.cbodatabit.Margin = New System.Windows.Forms.Padding(4)
        Me.cbodatabit.Name = "cbodatabit"
        Me.cbodatabit.Size = New System.Drawing.Size(93, 23)
        Me.cbodatabit.TabIndex = 11
        '
        'cbobaud
        '
        Me.cbobaud.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbobaud.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbobaud.FormattingEnabled = True
        Me.cbobaud.Items.AddRange(New Object() {"1200", "2400", "4800", "9600", "19200", "57600", "115200", "128000", "230400", "256000", "460800", "921600", "1152000"})
        Me.cbobaud.Location = New System.Drawing.Point(73, 50)
        Me.cbobaud.Margin = New System.Windows.Forms.Padding(4)
        Me.cbobaud.Name = "cbobaud"
        Me.cbobaud.Size = New System.Drawing.Size(93, 23)
        Me.cbobaud.TabIndex = 7
        '
        'cbocomname
        '
        Me.cbocomname.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbocomname.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbocomname.FormattingEnabled = True
        Me.cbocomname.Location = New System.Drawing.Point(73, 19)
        Me.cbocomname.Margin = New System.Windows.Forms.Padding(4)
        Me.cbocomname.Name = "cbocomname"
        Me.cbocomname.Size = New System.Drawing.Size(62, 23)
        Me.cbocomname.TabIndex = 19
        '
        'Label1
        '
        Me.Label1.AllowDrop = True
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 174)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 15)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Flow "
        '
        'Label2
        '
        Me.Label2.AllowDrop = True
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 143)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 15)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Parity"
        '
        'Label3
        '
        Me.Label3.AllowDrop = True
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(7, 116)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 15)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Stop Bit"
        '
        'Label4
        '
        Me.Label4.AllowDrop = True
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(7, 84)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 15)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Data Bit"
        '
        'Bandrate
        '
        Me.Bandrate.AllowDrop = True
        Me.Bandrate.AutoSize = True
        Me.Bandrate.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bandrate.Location = New System.Drawing.Point(7, 52)
        Me.Bandrate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Bandrate.Name = "Bandrate"
        Me.Bandrate.Size = New System.Drawing.Size(63, 15)
        Me.Bandrate.TabIndex = 2
        Me.Bandrate.Text = "Baudrate"
        '
        'Label5
        '
        Me.Label5.AllowDrop = True
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(7, 23)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 15)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "COM Port  "
        '
        'btnopen
        '
        Me.btnopen.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnopen.Location = New System.Drawing.Point(73, 206)
        Me.btnopen.Margin = New System.Windows.Forms.Padding(4)
        Me.btnopen.Name = "btnopen"
        Me.btnopen.Size = New System.Drawing.Size(93, 27)
        Me.btnopen.TabIndex = 13
        Me.btnopen.Text = "open"
        Me.btnopen.UseVisualStyleBackColor = True
        '
        'btnf5
        '
        Me.btnf5.Font = New System.Drawing.Font("Webdings", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.btnf5.ForeColor = System.Drawing.Color.LimeGreen
        Me.btnf5.Location = New System.Drawing.Point(141, 19)
        Me.btnf5.Margin = New System.Windows.Forms.Padding(4)
        Me.btnf5.Name = "btnf5"
        Me.btnf5.Size = New System.Drawing.Size(25, 23)
        Me.btnf5.TabIndex = 21
        Me.btnf5.Text = "q"
        Me.btnf5.UseVisualStyleBackColor = True
        '
        'clearsend
        '
        Me.clearsend.Dock = System.Windows.Forms.DockStyle.Fill
        Me.clearsend.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.clearsend.Location = New System.Drawing.Point(387, 460)
        Me.clearsend.Margin = New System.Windows.Forms.Padding(2)
        Me.clearsend.Name = "clearsend"
        Me.clearsend.Size = New System.Drawing.Size(56, 24)
        Me.clearsend.TabIndex = 56
        Me.clearsend.Text = "clear"
        Me.clearsend.UseVisualStyleBackColor = True
        '
        'btnsend
        '
        Me.btnsend.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnsend.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnsend.Location = New System.Drawing.Point(387, 430)
        Me.btnsend.Margin = New System.Windows.Forms.Padding(2)
        Me.btnsend.Name = "btnsend"
        Me.btnsend.Size = New System.Drawing.Size(56, 26)
        Me.btnsend.TabIndex = 57
        Me.btnsend.Text = "send"
        Me.btnsend.UseVisualStyleBackColor = True
        '
        'gpRecv
        '
        Me.tlpMain.SetColumnSpan(Me.gpRecv, 2)
        Me.gpRecv.Controls.Add(Me.textrevieve)
        Me.gpRecv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gpRecv.Location = New System.Drawing.Point(181, 3)
        Me.gpRecv.Name = "gpRecv"
        Me.tlpMain.SetRowSpan(Me.gpRecv, 3)
        Me.gpRecv.Size = New System.Drawing.Size(261, 422)
        Me.gpRecv.TabIndex = 59
        Me.gpRecv.TabStop = False
        Me.gpRecv.Text = "接收"
        '
        'textrevieve
        '
        Me.textrevieve.Dock = System.Windows.Forms.DockStyle.Fill
        Me.textrevieve.Font = New System.Drawing.Font("Courier New", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textrevieve.Location = New System.Drawing.Point(3, 17)
        Me.textrevieve.Name = "textrevieve"
        Me.textrevieve.ReadOnly = True
        Me.textrevieve.Size = New System.Drawing.Size(255, 402)
        Me.textrevieve.TabIndex = 57
        Me.textrevieve.Text = ""
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Btnsaveat)
        Me.GroupBox4.Controls.Add(Me.CR_LF)
        Me.GroupBox4.Controls.Add(Me.ats)
        Me.GroupBox4.Controls.Add(Me.combats)
        Me.GroupBox4.Controls.Add(Me.at17)
        Me.GroupBox4.Controls.Add(Me.at16)
        Me.GroupBox4.Controls.Add(Me.at15)
        Me.GroupBox4.Controls.Add(Me.at14)
        Me.GroupBox4.Controls.Add(Me.at13)
        Me.GroupBox4.Controls.Add(Me.attext16)
        Me.GroupBox4.Controls.Add(Me.attext17)
        Me.GroupBox4.Controls.Add(Me.attext15)
        Me.GroupBox4.Controls.Add(Me.attext14)
        Me.GroupBox4.Controls.Add(Me.attext13)
        Me.GroupBox4.Controls.Add(Me.attext4)
        Me.GroupBox4.Controls.Add(Me.attext1)
        Me.GroupBox4.Controls.Add(Me.at11)
        Me.GroupBox4.Controls.Add(Me.at9)
        Me.GroupBox4.Controls.Add(Me.at12)
        Me.GroupBox4.Controls.Add(Me.attext2)
        Me.GroupBox4.Controls.Add(Me.attext12)
        Me.GroupBox4.Controls.Add(Me.at10)
        Me.GroupBox4.Controls.Add(Me.attext11)
        Me.GroupBox4.Controls.Add(Me.attext3)
        Me.GroupBox4.Controls.Add(Me.attext5)
        Me.GroupBox4.Controls.Add(Me.attext6)
        Me.GroupBox4.Controls.Add(Me.at2)
        Me.GroupBox4.Controls.Add(Me.attext7)
        Me.GroupBox4.Controls.Add(Me.at3)
        Me.GroupBox4.Controls.Add(Me.attext8)
        Me.GroupBox4.Controls.Add(Me.at4)
        Me.GroupBox4.Controls.Add(Me.attext9)
        Me.GroupBox4.Controls.Add(Me.at5)
        Me.GroupBox4.Controls.Add(Me.attext10)
        Me.GroupBox4.Controls.Add(Me.at6)
        Me.GroupBox4.Controls.Add(Me.at1)
        Me.GroupBox4.Controls.Add(Me.at7)
        Me.GroupBox4.Controls.Add(Me.at8)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox4.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(448, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.tlpMain.SetRowSpan(Me.GroupBox4, 5)
        Me.GroupBox4.Size = New System.Drawing.Size(319, 480)
        Me.GroupBox4.TabIndex = 60
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "AT Configration"
        '
        'Btnsaveat
        '
        Me.Btnsaveat.Location = New System.Drawing.Point(272, 15)
        Me.Btnsaveat.Margin = New System.Windows.Forms.Padding(1)
        Me.Btnsaveat.Name = "Btnsaveat"
        Me.Btnsaveat.Size = New System.Drawing.Size(43, 23)
        Me.Btnsaveat.TabIndex = 67
        Me.Btnsaveat.Text = "save"
        Me.Btnsaveat.UseVisualStyleBackColor = True
        '
        'CR_LF
        '
        Me.CR_LF.AutoSize = True
        Me.CR_LF.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CR_LF.Location = New System.Drawing.Point(6, 454)
        Me.CR_LF.Name = "CR_LF"
        Me.CR_LF.Size = New System.Drawing.Size(117, 19)
        Me.CR_LF.TabIndex = 66
        Me.CR_LF.Text = "自动添加CR_LF"
        Me.CR_LF.UseVisualStyleBackColor = True
        '
        'ats
        '
        Me.ats.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ats.Location = New System.Drawing.Point(241, 15)
        Me.ats.Margin = New System.Windows.Forms.Padding(1, 1, 2, 1)
        Me.ats.Name = "ats"
        Me.ats.Size = New System.Drawing.Size(28, 22)
        Me.ats.TabIndex = 61
        Me.ats.Text = "s"
        Me.ats.UseVisualStyleBackColor = True
        '
        'combats
        '
        Me.combats.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.combats.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.combats.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combats.FormattingEnabled = True
        Me.combats.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.combats.Items.AddRange(New Object() {"AT", "AT+DNS?", "AT+EXIT", "AT+IP?", "AT+MAC?", "AT+MARK?", "AT+NAME?", "AT+PASS?", "AT+SN?", "AT+TYPE?", "AT+VER?"})
        Me.combats.Location = New System.Drawing.Point(6, 17)
        Me.combats.Margin = New System.Windows.Forms.Padding(1)
        Me.combats.Name = "combats"
        Me.combats.Size = New System.Drawing.Size(233, 23)
        Me.combats.Sorted = True
        Me.combats.TabIndex = 60
        '
        'at17
        '
        Me.at17.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.at17.Location = New System.Drawing.Point(285, 428)
        Me.at17.Margin = New System.Windows.Forms.Padding(1)
        Me.at17.Name = "at17"
        Me.at17.Size = New System.Drawing.Size(30, 22)
        Me.at17.TabIndex = 57
        Me.at17.Text = "17"
        Me.at17.UseVisualStyleBackColor = True
        '
        'at16
        '
        Me.at16.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.at16.Location = New System.Drawing.Point(285, 406)
        Me.at16.Margin = New System.Windows.Forms.Padding(1)
        Me.at16.Name = "at16"
        Me.at16.Size = New System.Drawing.Size(30, 22)
        Me.at16.TabIndex = 56
        Me.at16.Text = "16"
        Me.at16.UseVisualStyleBackColor = True
        '
        'at15
        '
        Me.at15.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.at15.Location = New System.Drawing.Point(284, 381)
        Me.at15.Margin = New System.Windows.Forms.Padding(1)
        Me.at15.Name = "at15"
        Me.at15.Size = New System.Drawing.Size(30, 22)
        Me.at15.TabIndex = 55
        Me.at15.Text = "15"
        Me.at15.UseVisualStyleBackColor = True
        '
        'at14
        '
        Me.at14.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.at14.Location = New System.Drawing.Point(285, 355)
        Me.at14.Margin = New System.Windows.Forms.Padding(1)
        Me.at14.Name = "at14"
        Me.at14.Size = New System.Drawing.Size(30, 22)
        Me.at14.TabIndex = 54
        Me.at14.Text = "14"
        Me.at14.UseVisualStyleBackColor = True
        '
        'at13
        '
        Me.at13.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.at13.Location = New System.Drawing.Point(284, 331)
        Me.at13.Margin = New System.Windows.Forms.Padding(1)
        Me.at13.Name = "at13"
        Me.at13.Size = New System.Drawing.Size(30, 22)
        Me.at13.TabIndex = 53
        Me.at13.Text = "13"
        Me.at13.UseVisualStyleBackColor = True
        '
        'attext16
        '
        Me.attext16.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.attext16.Location = New System.Drawing.Point(6, 404)
        Me.attext16.Margin = New System.Windows.Forms.Padding(1)
        Me.attext16.Multiline = True
        Me.attext16.Name = "attext16"
        Me.attext16.Size = New System.Drawing.Size(275, 22)
        Me.attext16.TabIndex = 52
        '
        'attext17
        '
        Me.attext17.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.attext17.Location = New System.Drawing.Point(7, 428)
        Me.attext17.Margin = New System.Windows.Forms.Padding(1)
        Me.attext17.Multiline = True
        Me.attext17.Name = "attext17"
        Me.attext17.Size = New System.Drawing.Size(275, 22)
        Me.attext17.TabIndex = 51
        '
        'attext15
        '
        Me.attext15.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.attext15.Location = New System.Drawing.Point(7, 380)
        Me.attext15.Margin = New System.Windows.Forms.Padding(1)
        Me.attext15.Multiline = True
        Me.attext15.Name = "attext15"
        Me.attext15.Size = New System.Drawing.Size(275, 22)
        Me.attext15.TabIndex = 52
        '
        'attext14
        '
        Me.attext14.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.attext14.Location = New System.Drawing.Point(7, 356)
        Me.attext14.Margin = New System.Windows.Forms.Padding(1)
        Me.attext14.Multiline = True
        Me.attext14.Name = "attext14"
        Me.attext14.Size = New System.Drawing.Size(275, 22)
        Me.attext14.TabIndex = 51
        '
        'attext13
        '
        Me.attext13.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.attext13.Location = New System.Drawing.Point(6, 332)
        Me.attext13.Margin = New System.Windows.Forms.Padding(1)
        Me.attext13.Multiline = True
        Me.attext13.Name = "attext13"
        Me.attext13.Size = New System.Drawing.Size(275, 22)
        Me.attext13.TabIndex = 50
        '
        'attext4
        '
        Me.attext4.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.attext4.Location = New System.Drawing.Point(7, 116)
        Me.attext4.Margin = New System.Windows.Forms.Padding(1)
        Me.attext4.Multiline = True
        Me.attext4.Name = "attext4"
        Me.attext4.Size = New System.Drawing.Size(275, 22)
        Me.attext4.TabIndex = 25
        '
        'attext1
        '
        Me.attext1.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.attext1.Location = New System.Drawing.Point(7, 44)
        Me.attext1.Margin = New System.Windows.Forms.Padding(1)
        Me.attext1.Multiline = True
        Me.attext1.Name = "attext1"
        Me.attext1.Size = New System.Drawing.Size(275, 22)
        Me.attext1.TabIndex = 23
        '
        'at11
        '
        Me.at11.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.at11.Location = New System.Drawing.Point(285, 283)
        Me.at11.Margin = New System.Windows.Forms.Padding(1)
        Me.at11.Name = "at11"
        Me.at11.Size = New System.Drawing.Size(30, 22)
        Me.at11.TabIndex = 47
        Me.at11.Text = "11"
        Me.at11.UseVisualStyleBackColor = True
        '
        'at9
        '
        Me.at9.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.at9.Location = New System.Drawing.Point(285, 235)
        Me.at9.Margin = New System.Windows.Forms.Padding(1)
        Me.at9.Name = "at9"
        Me.at9.Size = New System.Drawing.Size(30, 22)
        Me.at9.TabIndex = 49
        Me.at9.Text = "9"
        Me.at9.UseVisualStyleBackColor = True
        '
        'at12
        '
        Me.at12.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.at12.Location = New System.Drawing.Point(285, 307)
        Me.at12.Margin = New System.Windows.Forms.Padding(1)
        Me.at12.Name = "at12"
        Me.at12.Size = New System.Drawing.Size(30, 22)
        Me.at12.TabIndex = 46
        Me.at12.Text = "12"
        Me.at12.UseVisualStyleBackColor = True
        '
        'attext2
        '
        Me.attext2.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.attext2.Location = New System.Drawing.Point(7, 68)
        Me.attext2.Margin = New System.Windows.Forms.Padding(1)
        Me.attext2.Multiline = True
        Me.attext2.Name = "attext2"
        Me.attext2.Size = New System.Drawing.Size(275, 22)
        Me.attext2.TabIndex = 24
        '
        'attext12
        '
        Me.attext12.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.attext12.Location = New System.Drawing.Point(7, 308)
        Me.attext12.Margin = New System.Windows.Forms.Padding(1)
        Me.attext12.Multiline = True
        Me.attext12.Name = "attext12"
        Me.attext12.Size = New System.Drawing.Size(275, 22)
        Me.attext12.TabIndex = 34
        '
        'at10
        '
        Me.at10.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.at10.Location = New System.Drawing.Point(285, 259)
        Me.at10.Margin = New System.Windows.Forms.Padding(1)
        Me.at10.Name = "at10"
        Me.at10.Size = New System.Drawing.Size(30, 22)
        Me.at10.TabIndex = 48
        Me.at10.Text = "10"
        Me.at10.UseVisualStyleBackColor = True
        '
        'attext11
        '
        Me.attext11.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.attext11.Location = New System.Drawing.Point(7, 284)
        Me.attext11.Margin = New System.Windows.Forms.Padding(1)
        Me.attext11.Multiline = True
        Me.attext11.Name = "attext11"
        Me.attext11.Size = New System.Drawing.Size(275, 22)
        Me.attext11.TabIndex = 33
        '
        'attext3
        '
        Me.attext3.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.attext3.Location = New System.Drawing.Point(7, 92)
        Me.attext3.Margin = New System.Windows.Forms.Padding(1)
        Me.attext3.Multiline = True
        Me.attext3.Name = "attext3"
        Me.attext3.Size = New System.Drawing.Size(275, 22)
        Me.attext3.TabIndex = 26
        '
        'attext5
        '
        Me.attext5.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.attext5.Location = New System.Drawing.Point(7, 140)
        Me.attext5.Margin = New System.Windows.Forms.Padding(1)
        Me.attext5.Multiline = True
        Me.attext5.Name = "attext5"
        Me.attext5.Size = New System.Drawing.Size(275, 22)
        Me.attext5.TabIndex = 27
        '
        'attext6
        '
        Me.attext6.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.attext6.Location = New System.Drawing.Point(7, 164)
        Me.attext6.Margin = New System.Windows.Forms.Padding(1)
        Me.attext6.Multiline = True
        Me.attext6.Name = "attext6"
        Me.attext6.Size = New System.Drawing.Size(275, 22)
        Me.attext6.TabIndex = 28
        '
        'at2
        '
        Me.at2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.at2.Location = New System.Drawing.Point(285, 68)
        Me.at2.Margin = New System.Windows.Forms.Padding(1)
        Me.at2.Name = "at2"
        Me.at2.Size = New System.Drawing.Size(30, 22)
        Me.at2.TabIndex = 43
        Me.at2.Text = "2"
        Me.at2.UseVisualStyleBackColor = True
        '
        'attext7
        '
        Me.attext7.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.attext7.Location = New System.Drawing.Point(7, 188)
        Me.attext7.Margin = New System.Windows.Forms.Padding(1)
        Me.attext7.Multiline = True
        Me.attext7.Name = "attext7"
        Me.attext7.Size = New System.Drawing.Size(275, 22)
        Me.attext7.TabIndex = 29
        '
        'at3
        '
        Me.at3.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.at3.Location = New System.Drawing.Point(285, 91)
        Me.at3.Margin = New System.Windows.Forms.Padding(1)
        Me.at3.Name = "at3"
        Me.at3.Size = New System.Drawing.Size(30, 22)
        Me.at3.TabIndex = 42
        Me.at3.Text = "3"
        Me.at3.UseVisualStyleBackColor = True
        '
        'attext8
        '
        Me.attext8.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.attext8.Location = New System.Drawing.Point(7, 212)
        Me.attext8.Margin = New System.Windows.Forms.Padding(1)
        Me.attext8.Multiline = True
        Me.attext8.Name = "attext8"
        Me.attext8.Size = New System.Drawing.Size(275, 22)
        Me.attext8.TabIndex = 30
        '
        'at4
        '
        Me.at4.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.at4.Location = New System.Drawing.Point(285, 115)
        Me.at4.Margin = New System.Windows.Forms.Padding(1)
        Me.at4.Name = "at4"
        Me.at4.Size = New System.Drawing.Size(30, 22)
        Me.at4.TabIndex = 41
        Me.at4.Text = "4"
        Me.at4.UseVisualStyleBackColor = True
        '
        'attext9
        '
        Me.attext9.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.attext9.Location = New System.Drawing.Point(6, 236)
        Me.attext9.Margin = New System.Windows.Forms.Padding(1)
        Me.attext9.Multiline = True
        Me.attext9.Name = "attext9"
        Me.attext9.Size = New System.Drawing.Size(275, 22)
        Me.attext9.TabIndex = 31
        '
        'at5
        '
        Me.at5.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.at5.Location = New System.Drawing.Point(285, 139)
        Me.at5.Margin = New System.Windows.Forms.Padding(1)
        Me.at5.Name = "at5"
        Me.at5.Size = New System.Drawing.Size(30, 22)
        Me.at5.TabIndex = 40
        Me.at5.Text = "5"
        Me.at5.UseVisualStyleBackColor = True
        '
        'attext10
        '
        Me.attext10.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.attext10.Location = New System.Drawing.Point(6, 260)
        Me.attext10.Margin = New System.Windows.Forms.Padding(1)
        Me.attext10.Multiline = True
        Me.attext10.Name = "attext10"
        Me.attext10.Size = New System.Drawing.Size(275, 22)
        Me.attext10.TabIndex = 32
        '
        'at6
        '
        Me.at6.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.at6.Location = New System.Drawing.Point(285, 164)
        Me.at6.Margin = New System.Windows.Forms.Padding(1)
        Me.at6.Name = "at6"
        Me.at6.Size = New System.Drawing.Size(30, 22)
        Me.at6.TabIndex = 39
        Me.at6.Text = "6"
        Me.at6.UseVisualStyleBackColor = True
        '
        'at1
        '
        Me.at1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.at1.Location = New System.Drawing.Point(285, 43)
        Me.at1.Margin = New System.Windows.Forms.Padding(1)
        Me.at1.Name = "at1"
        Me.at1.Size = New System.Drawing.Size(30, 22)
        Me.at1.TabIndex = 35
        Me.at1.Text = "1"
        Me.at1.UseVisualStyleBackColor = True
        '
        'at7
        '
        Me.at7.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.at7.Location = New System.Drawing.Point(285, 187)
        Me.at7.Margin = New System.Windows.Forms.Padding(1)
        Me.at7.Name = "at7"
        Me.at7.Size = New System.Drawing.Size(30, 22)
        Me.at7.TabIndex = 38
        Me.at7.Text = "7"
        Me.at7.UseVisualStyleBackColor = True
        '
        'at8
        '
        Me.at8.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.at8.Location = New System.Drawing.Point(285, 211)
        Me.at8.Margin = New System.Windows.Forms.Padding(1)
        Me.at8.Name = "at8"
        Me.at8.Size = New System.Drawing.Size(30, 22)
        Me.at8.TabIndex = 37
        Me.at8.Text = "8"
        Me.at8.UseVisualStyleBackColor = True
        '
        'lblHide
        '
        Me.lblHide.AutoSize = True
        Me.lblHide.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblHide.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblHide.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHide.Location = New System.Drawing.Point(770, 200)
        Me.lblHide.Margin = New System.Windows.Forms.Padding(0, 200, 0, 200)
        Me.lblHide.Name = "lblHide"
        Me.tlpMain.SetRowSpan(Me.lblHide, 5)
        Me.lblHide.Size = New System.Drawing.Size(8, 86)
        Me.lblHide.TabIndex = 61
        Me.lblHide.Text = ">"
        Me.lblHide.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer1
        '
        Me.Timer1.Interval = 1
        '
        'tmrTime
        '
        Me.tmrTime.Enabled = True
        Me.tmrTime.Interval = 1000
        '
        'tsslDate
        '
        Me.tsslDate.AutoSize = False
        Me.tsslDate.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tsslDate.Name = "tsslDate"
        Me.tsslDate.Size = New System.Drawing.Size(120, 17)
        Me.tsslDate.Text = "ToolStripStatusLabel1"
        '
        'send_num
        '
        Me.send_num.AutoSize = False
        Me.send_num.DoubleClickEnabled = True
        Me.send_num.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.send_num.Margin = New System.Windows.Forms.Padding(10, 3, 0, 2)
        Me.send_num.Name = "send_num"
        Me.send_num.Size = New System.Drawing.Size(134, 17)
        Me.send_num.Text = "ToolStripStatusLabel2"
        '
        'recv_num
        '
        Me.recv_num.AutoSize = False
        Me.recv_num.DoubleClickEnabled = True
        Me.recv_num.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.recv_num.Name = "recv_num"
        Me.recv_num.Size = New System.Drawing.Size(134, 17)
        Me.recv_num.Text = "ToolStripStatusLabel3"
        '
        'resettxrx
        '
        Me.resettxrx.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.resettxrx.ForeColor = System.Drawing.SystemColors.Desktop
        Me.resettxrx.Name = "resettxrx"
        Me.resettxrx.Size = New System.Drawing.Size(34, 17)
        Me.resettxrx.Text = "Reset"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslDate, Me.send_num, Me.recv_num, Me.resettxrx})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 486)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(778, 22)
        Me.StatusStrip1.TabIndex = 0
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(778, 508)
        Me.Controls.Add(Me.tlpMain)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMain"
        Me.Text = "TORRINEX UartTool V1.0"
        Me.tlpMain.ResumeLayout(False)
        Me.tlpMain.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gpRecv.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tlpMain As TableLayoutPanel
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents cboflow As System.Windows.Forms.ComboBox
    Friend WithEvents cboparity As System.Windows.Forms.ComboBox
    Friend WithEvents cbostopbit As System.Windows.Forms.ComboBox
    Friend WithEvents cbodatabit As System.Windows.Forms.ComboBox
    Friend WithEvents cbobaud As System.Windows.Forms.ComboBox
    Friend WithEvents cbocomname As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Bandrate As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnopen As System.Windows.Forms.Button
    Friend WithEvents btnf5 As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Textinterval As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents chk_while As System.Windows.Forms.CheckBox
    Friend WithEvents chkhex As System.Windows.Forms.CheckBox
    Friend WithEvents btnsend As System.Windows.Forms.Button
    Friend WithEvents textsend As TextBox
    Friend WithEvents gpRecv As GroupBox
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents CR_LF As CheckBox
    Friend WithEvents ats As Button
    Friend WithEvents at16 As Button
    Friend WithEvents at15 As Button
    Friend WithEvents at14 As Button
    Friend WithEvents at13 As Button
    Friend WithEvents attext16 As TextBox
    Friend WithEvents attext15 As TextBox
    Friend WithEvents attext14 As TextBox
    Friend WithEvents attext13 As TextBox
    Friend WithEvents attext4 As TextBox
    Friend WithEvents attext1 As TextBox
    Friend WithEvents at11 As Button
    Friend WithEvents at9 As Button
    Friend WithEvents at12 As Button
    Friend WithEvents attext2 As TextBox
    Friend WithEvents attext12 As TextBox
    Friend WithEvents at10 As Button
    Friend WithEvents attext11 As TextBox
    Friend WithEvents attext3 As TextBox
    Friend WithEvents attext5 As TextBox
    Friend WithEvents attext6 As TextBox
    Friend WithEvents at2 As Button
    Friend WithEvents attext7 As TextBox
    Friend WithEvents at3 As Button
    Friend WithEvents attext8 As TextBox
    Friend WithEvents at4 As Button
    Friend WithEvents attext9 As TextBox
    Friend WithEvents at5 As Button
    Friend WithEvents attext10 As TextBox
    Friend WithEvents at6 As Button
    Friend WithEvents at1 As Button
    Friend WithEvents at7 As Button
    Friend WithEvents at8 As Button
    Friend WithEvents lblHide As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents COM As IO.Ports.SerialPort
    Friend WithEvents FontDialog1 As FontDialog
    Friend WithEvents tmrTime As Timer
    Friend WithEvents CheckCR_LF As CheckBox
    Friend WithEvents at17 As Button
    Friend WithEvents attext17 As TextBox
    Friend WithEvents textrevieve As RichTextBox
    Friend WithEvents clearsend As Button
    Friend WithEvents tsslDate As ToolStripStatusLabel
    Friend WithEvents send_num As ToolStripStatusLabel
    Friend WithEvents recv_num As ToolStripStatusLabel
    Friend WithEvents resettxrx As ToolStripStatusLabel
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents Btnsaveat As Button
    Friend WithEvents combats As ComboBox
    Friend WithEvents Checkshow As CheckBox
End Class
