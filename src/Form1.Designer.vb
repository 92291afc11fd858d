<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.条件TabCtr = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Label99 = New System.Windows.Forms.Label
        Me.Label98 = New System.Windows.Forms.Label
        Me.Label97 = New System.Windows.Forms.Label
        Me.水平震度TxtBox = New System.Windows.Forms.TextBox
        Me.Label62 = New System.Windows.Forms.Label
        Me.地域区分CmbBox = New System.Windows.Forms.ComboBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.地盤種別CmbBox = New System.Windows.Forms.ComboBox
        Me.Label60 = New System.Windows.Forms.Label
        Me.地震規模CmbBox = New System.Windows.Forms.ComboBox
        Me.Label59 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.ＣbTxtBox = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.μTxtBox = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.ｑａTxtBox = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.地土質名TxtBox = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.地土種別CmbBox = New System.Windows.Forms.ComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.ＣTxtBox = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.φTxtBox = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.γTxtBox = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.土質名TxtBox = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.土種別CmbBox = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.指針CmbBox = New System.Windows.Forms.ComboBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.平坦TxtBox = New System.Windows.Forms.TextBox
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.載荷2TxtBox = New System.Windows.Forms.TextBox
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.載荷1TxtBox = New System.Windows.Forms.TextBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.σckTxtBox = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.γｃTxtBox = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.背ＮLbl = New System.Windows.Forms.Label
        Me.盛NNumUpDwn = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.前ＮNumUpDwn = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.載荷3TxtBox = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.盛高TxtBox = New System.Windows.Forms.TextBox
        Me.天幅TxtBox = New System.Windows.Forms.TextBox
        Me.壁高TxtBox = New System.Windows.Forms.TextBox
        Me.底幅TxtBox = New System.Windows.Forms.TextBox
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.LineShape39 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape38 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape37 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape36 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape35 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape34 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape33 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape32 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape31 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape30 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape29 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape28 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape27 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape26 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape25 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape24 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape23 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.LineShape22 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Label90 = New System.Windows.Forms.Label
        Me.Label89 = New System.Windows.Forms.Label
        Me.Label88 = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        Me.Label83 = New System.Windows.Forms.Label
        Me.Label80 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.支持許容式q2Lbl = New System.Windows.Forms.Label
        Me.反力許容値q2Lbl = New System.Windows.Forms.Label
        Me.反力q2判定式Lbl = New System.Windows.Forms.Label
        Me.反力q2Lbl = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.反力判定Lbl = New System.Windows.Forms.Label
        Me.支持許容式q1Lbl = New System.Windows.Forms.Label
        Me.反力許容値q1Lbl = New System.Windows.Forms.Label
        Me.反力q1判定式Lbl = New System.Windows.Forms.Label
        Me.反力q1Lbl = New System.Windows.Forms.Label
        Me.支持力条件Lbl = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.滑動判定Lbl = New System.Windows.Forms.Label
        Me.滑動許容値Lbl = New System.Windows.Forms.Label
        Me.滑動判定式Lbl = New System.Windows.Forms.Label
        Me.滑動安全率Lbl = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.滑動条件Lbl = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.転倒判定Lbl = New System.Windows.Forms.Label
        Me.転倒条件Lbl = New System.Windows.Forms.Label
        Me.転倒許容式Lbl = New System.Windows.Forms.Label
        Me.転倒許容値Lbl = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.転倒判定式Lbl = New System.Windows.Forms.Label
        Me.偏心判定eLbl = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.偏心量Lbl = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.合力作用位置Lbl = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.荷重集計DataGrdVw = New System.Windows.Forms.DataGridView
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label63 = New System.Windows.Forms.Label
        Me.慣性力Lbl = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.躯体重心YcLbl = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.躯体重心XcLbl = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.躯体重量Lbl = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.PahLbl = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.PavLbl = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.PamaxLbl = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.ωamaxLbl = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.土圧解析DataGrdVw = New System.Windows.Forms.DataGridView
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.Label96 = New System.Windows.Forms.Label
        Me.Label95 = New System.Windows.Forms.Label
        Me.Label94 = New System.Windows.Forms.Label
        Me.Label93 = New System.Windows.Forms.Label
        Me.Label92 = New System.Windows.Forms.Label
        Me.Label91 = New System.Windows.Forms.Label
        Me.τa名Lbl = New System.Windows.Forms.Label
        Me.σc2a名Lbl = New System.Windows.Forms.Label
        Me.σc1a名Lbl = New System.Windows.Forms.Label
        Me.σc2判定Lbl = New System.Windows.Forms.Label
        Me.σc2aLbl = New System.Windows.Forms.Label
        Me.σc2判定式Lbl = New System.Windows.Forms.Label
        Me.σc2Lbl = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.τm判定Lbl = New System.Windows.Forms.Label
        Me.τaLbl = New System.Windows.Forms.Label
        Me.τm判定式Lbl = New System.Windows.Forms.Label
        Me.τmLbl = New System.Windows.Forms.Label
        Me.σc2名Lbl = New System.Windows.Forms.Label
        Me.σc1判定Lbl = New System.Windows.Forms.Label
        Me.σc1aLbl = New System.Windows.Forms.Label
        Me.σc1判定式Lbl = New System.Windows.Forms.Label
        Me.σc1Lbl = New System.Windows.Forms.Label
        Me.σc1名Lbl = New System.Windows.Forms.Label
        Me.許容応力度条件Lbl = New System.Windows.Forms.Label
        Me.Label76 = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.Label77 = New System.Windows.Forms.Label
        Me.軸方向力Lbl = New System.Windows.Forms.Label
        Me.Label81 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.軸力作用点eLbl = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.応力荷重集計DataGrdVw = New System.Windows.Forms.DataGridView
        Me.せん断力Lbl = New System.Windows.Forms.Label
        Me.Label87 = New System.Windows.Forms.Label
        Me.Label84 = New System.Windows.Forms.Label
        Me.曲げモーメントLbl = New System.Windows.Forms.Label
        Me.Label85 = New System.Windows.Forms.Label
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.図形描画PictBox = New System.Windows.Forms.PictureBox
        Me.メニューバーStrip = New System.Windows.Forms.MenuStrip
        Me.ファイルMnItm = New System.Windows.Forms.ToolStripMenuItem
        Me.新規ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.開くToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.保存ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.別名保存ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.印刷設定ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.印刷プレビューToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.印刷ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.終了ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.作成MnItm = New System.Windows.Forms.ToolStripMenuItem
        Me.計算開始ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ヘルプToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.バージョン情報ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.新規ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripSeparator
        Me.開くToolStrpBtn = New System.Windows.Forms.ToolStripButton
        Me.保存ToolStrpBtn = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.印刷プレビューToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.印刷ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.終了ToolStrpBtn = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.計算ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.Label57 = New System.Windows.Forms.Label
        Me.擁壁名TxtBox = New System.Windows.Forms.TextBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.LineShape21 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.条件TabCtr.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.盛NNumUpDwn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.前ＮNumUpDwn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.荷重集計DataGrdVw, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.土圧解析DataGrdVw, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        CType(Me.応力荷重集計DataGrdVw, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox11.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.図形描画PictBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.メニューバーStrip.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        '条件TabCtr
        '
        Me.条件TabCtr.Controls.Add(Me.TabPage1)
        Me.条件TabCtr.Controls.Add(Me.TabPage2)
        Me.条件TabCtr.Controls.Add(Me.TabPage4)
        Me.条件TabCtr.Controls.Add(Me.TabPage3)
        Me.条件TabCtr.Location = New System.Drawing.Point(14, 105)
        Me.条件TabCtr.Name = "条件TabCtr"
        Me.条件TabCtr.SelectedIndex = 0
        Me.条件TabCtr.Size = New System.Drawing.Size(1050, 650)
        Me.条件TabCtr.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.GroupBox8)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1042, 624)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "条件"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label99)
        Me.GroupBox8.Controls.Add(Me.Label98)
        Me.GroupBox8.Controls.Add(Me.Label97)
        Me.GroupBox8.Controls.Add(Me.水平震度TxtBox)
        Me.GroupBox8.Controls.Add(Me.Label62)
        Me.GroupBox8.Controls.Add(Me.地域区分CmbBox)
        Me.GroupBox8.Controls.Add(Me.Label61)
        Me.GroupBox8.Controls.Add(Me.地盤種別CmbBox)
        Me.GroupBox8.Controls.Add(Me.Label60)
        Me.GroupBox8.Controls.Add(Me.地震規模CmbBox)
        Me.GroupBox8.Controls.Add(Me.Label59)
        Me.GroupBox8.Location = New System.Drawing.Point(20, 440)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(316, 165)
        Me.GroupBox8.TabIndex = 3
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "地震荷重"
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(272, 87)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(23, 12)
        Me.Label99.TabIndex = 15
        Me.Label99.Text = "※1"
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(272, 61)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(23, 12)
        Me.Label98.TabIndex = 14
        Me.Label98.Text = "※1"
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(20, 145)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(260, 12)
        Me.Label97.TabIndex = 13
        Me.Label97.Text = "※1．任意値の場合は、κhの計算に反映されません。"
        '
        '水平震度TxtBox
        '
        Me.水平震度TxtBox.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.水平震度TxtBox.Location = New System.Drawing.Point(146, 114)
        Me.水平震度TxtBox.Name = "水平震度TxtBox"
        Me.水平震度TxtBox.Size = New System.Drawing.Size(100, 19)
        Me.水平震度TxtBox.TabIndex = 12
        Me.水平震度TxtBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.SystemColors.Window
        Me.Label62.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label62.Location = New System.Drawing.Point(19, 111)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(110, 19)
        Me.Label62.TabIndex = 10
        Me.Label62.Text = "設計水平震度：κh"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '地域区分CmbBox
        '
        Me.地域区分CmbBox.FormattingEnabled = True
        Me.地域区分CmbBox.Location = New System.Drawing.Point(146, 81)
        Me.地域区分CmbBox.Name = "地域区分CmbBox"
        Me.地域区分CmbBox.Size = New System.Drawing.Size(120, 20)
        Me.地域区分CmbBox.TabIndex = 8
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.SystemColors.Window
        Me.Label61.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label61.Location = New System.Drawing.Point(19, 82)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(110, 19)
        Me.Label61.TabIndex = 7
        Me.Label61.Text = "地域区分"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '地盤種別CmbBox
        '
        Me.地盤種別CmbBox.FormattingEnabled = True
        Me.地盤種別CmbBox.Location = New System.Drawing.Point(146, 55)
        Me.地盤種別CmbBox.Name = "地盤種別CmbBox"
        Me.地盤種別CmbBox.Size = New System.Drawing.Size(120, 20)
        Me.地盤種別CmbBox.TabIndex = 6
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.SystemColors.Window
        Me.Label60.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label60.Location = New System.Drawing.Point(19, 53)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(110, 19)
        Me.Label60.TabIndex = 5
        Me.Label60.Text = "地盤種別"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '地震規模CmbBox
        '
        Me.地震規模CmbBox.FormattingEnabled = True
        Me.地震規模CmbBox.Location = New System.Drawing.Point(146, 24)
        Me.地震規模CmbBox.Name = "地震規模CmbBox"
        Me.地震規模CmbBox.Size = New System.Drawing.Size(120, 20)
        Me.地震規模CmbBox.TabIndex = 4
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.SystemColors.Window
        Me.Label59.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label59.Location = New System.Drawing.Point(19, 24)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(110, 19)
        Me.Label59.TabIndex = 3
        Me.Label59.Text = "地震規模"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.ＣbTxtBox)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.μTxtBox)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.ｑａTxtBox)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.地土質名TxtBox)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.地土種別CmbBox)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Location = New System.Drawing.Point(20, 230)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(316, 191)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "支持地盤"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(252, 158)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(40, 12)
        Me.Label16.TabIndex = 13
        Me.Label16.Text = "kN/m2"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ＣbTxtBox
        '
        Me.ＣbTxtBox.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.ＣbTxtBox.Location = New System.Drawing.Point(146, 153)
        Me.ＣbTxtBox.Name = "ＣbTxtBox"
        Me.ＣbTxtBox.Size = New System.Drawing.Size(100, 19)
        Me.ＣbTxtBox.TabIndex = 12
        Me.ＣbTxtBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.Window
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label15.Location = New System.Drawing.Point(19, 153)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(110, 19)
        Me.Label15.TabIndex = 11
        Me.Label15.Text = "付着力：Ｃb"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'μTxtBox
        '
        Me.μTxtBox.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.μTxtBox.Location = New System.Drawing.Point(146, 123)
        Me.μTxtBox.Name = "μTxtBox"
        Me.μTxtBox.Size = New System.Drawing.Size(100, 19)
        Me.μTxtBox.TabIndex = 10
        Me.μTxtBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.Window
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label14.Location = New System.Drawing.Point(19, 123)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(110, 19)
        Me.Label14.TabIndex = 9
        Me.Label14.Text = "摩擦係数：μ"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(252, 98)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(40, 12)
        Me.Label18.TabIndex = 8
        Me.Label18.Text = "kN/m2"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ｑａTxtBox
        '
        Me.ｑａTxtBox.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.ｑａTxtBox.Location = New System.Drawing.Point(146, 93)
        Me.ｑａTxtBox.Name = "ｑａTxtBox"
        Me.ｑａTxtBox.Size = New System.Drawing.Size(100, 19)
        Me.ｑａTxtBox.TabIndex = 7
        Me.ｑａTxtBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.Window
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label19.Location = New System.Drawing.Point(19, 93)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(110, 19)
        Me.Label19.TabIndex = 6
        Me.Label19.Text = "許容支持力：ｑａ"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '地土質名TxtBox
        '
        Me.地土質名TxtBox.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.地土質名TxtBox.Location = New System.Drawing.Point(146, 63)
        Me.地土質名TxtBox.Name = "地土質名TxtBox"
        Me.地土質名TxtBox.Size = New System.Drawing.Size(130, 19)
        Me.地土質名TxtBox.TabIndex = 5
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.SystemColors.Window
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label20.Location = New System.Drawing.Point(19, 63)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(110, 19)
        Me.Label20.TabIndex = 4
        Me.Label20.Text = "土質名称"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '地土種別CmbBox
        '
        Me.地土種別CmbBox.FormattingEnabled = True
        Me.地土種別CmbBox.Location = New System.Drawing.Point(146, 32)
        Me.地土種別CmbBox.Name = "地土種別CmbBox"
        Me.地土種別CmbBox.Size = New System.Drawing.Size(146, 20)
        Me.地土種別CmbBox.TabIndex = 3
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.SystemColors.Window
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label21.Location = New System.Drawing.Point(19, 33)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(110, 19)
        Me.Label21.TabIndex = 2
        Me.Label21.Text = "土の種別"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.ＣTxtBox)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.φTxtBox)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.γTxtBox)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.土質名TxtBox)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.土種別CmbBox)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Location = New System.Drawing.Point(20, 15)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(316, 195)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "裏込め土"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(252, 164)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(40, 12)
        Me.Label12.TabIndex = 14
        Me.Label12.Text = "kN/m2"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ＣTxtBox
        '
        Me.ＣTxtBox.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.ＣTxtBox.Location = New System.Drawing.Point(146, 159)
        Me.ＣTxtBox.Name = "ＣTxtBox"
        Me.ＣTxtBox.Size = New System.Drawing.Size(100, 19)
        Me.ＣTxtBox.TabIndex = 13
        Me.ＣTxtBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Window
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label13.Location = New System.Drawing.Point(19, 157)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(110, 19)
        Me.Label13.TabIndex = 12
        Me.Label13.Text = "粘着力：ｃ"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(252, 129)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(17, 12)
        Me.Label11.TabIndex = 11
        Me.Label11.Text = "°"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'φTxtBox
        '
        Me.φTxtBox.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.φTxtBox.Location = New System.Drawing.Point(146, 126)
        Me.φTxtBox.Name = "φTxtBox"
        Me.φTxtBox.Size = New System.Drawing.Size(100, 19)
        Me.φTxtBox.TabIndex = 10
        Me.φTxtBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Window
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Location = New System.Drawing.Point(19, 126)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(110, 19)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "せん断抵抗角：φ"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(252, 98)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(40, 12)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "kN/m3"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'γTxtBox
        '
        Me.γTxtBox.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.γTxtBox.Location = New System.Drawing.Point(146, 95)
        Me.γTxtBox.Name = "γTxtBox"
        Me.γTxtBox.Size = New System.Drawing.Size(100, 19)
        Me.γTxtBox.TabIndex = 7
        Me.γTxtBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Window
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Location = New System.Drawing.Point(19, 95)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 19)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "単位体積重量：γ"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '土質名TxtBox
        '
        Me.土質名TxtBox.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.土質名TxtBox.Location = New System.Drawing.Point(146, 64)
        Me.土質名TxtBox.Name = "土質名TxtBox"
        Me.土質名TxtBox.Size = New System.Drawing.Size(100, 19)
        Me.土質名TxtBox.TabIndex = 5
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Window
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Location = New System.Drawing.Point(19, 64)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(110, 19)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "土質名称"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '土種別CmbBox
        '
        Me.土種別CmbBox.FormattingEnabled = True
        Me.土種別CmbBox.Location = New System.Drawing.Point(146, 33)
        Me.土種別CmbBox.Name = "土種別CmbBox"
        Me.土種別CmbBox.Size = New System.Drawing.Size(120, 20)
        Me.土種別CmbBox.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Window
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Location = New System.Drawing.Point(19, 33)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 19)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "土の種別"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.指針CmbBox)
        Me.GroupBox1.Controls.Add(Me.Label69)
        Me.GroupBox1.Controls.Add(Me.Label74)
        Me.GroupBox1.Controls.Add(Me.平坦TxtBox)
        Me.GroupBox1.Controls.Add(Me.Label72)
        Me.GroupBox1.Controls.Add(Me.Label73)
        Me.GroupBox1.Controls.Add(Me.載荷2TxtBox)
        Me.GroupBox1.Controls.Add(Me.Label70)
        Me.GroupBox1.Controls.Add(Me.Label71)
        Me.GroupBox1.Controls.Add(Me.載荷1TxtBox)
        Me.GroupBox1.Controls.Add(Me.Label53)
        Me.GroupBox1.Controls.Add(Me.Label68)
        Me.GroupBox1.Controls.Add(Me.Label67)
        Me.GroupBox1.Controls.Add(Me.Label66)
        Me.GroupBox1.Controls.Add(Me.Label64)
        Me.GroupBox1.Controls.Add(Me.Label54)
        Me.GroupBox1.Controls.Add(Me.Label51)
        Me.GroupBox1.Controls.Add(Me.Label47)
        Me.GroupBox1.Controls.Add(Me.σckTxtBox)
        Me.GroupBox1.Controls.Add(Me.Label48)
        Me.GroupBox1.Controls.Add(Me.Label45)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.γｃTxtBox)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.背ＮLbl)
        Me.GroupBox1.Controls.Add(Me.盛NNumUpDwn)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.前ＮNumUpDwn)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.載荷3TxtBox)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.盛高TxtBox)
        Me.GroupBox1.Controls.Add(Me.天幅TxtBox)
        Me.GroupBox1.Controls.Add(Me.壁高TxtBox)
        Me.GroupBox1.Controls.Add(Me.底幅TxtBox)
        Me.GroupBox1.Controls.Add(Me.ShapeContainer3)
        Me.GroupBox1.Location = New System.Drawing.Point(370, 15)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(650, 590)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "形状"
        '
        '指針CmbBox
        '
        Me.指針CmbBox.FormattingEnabled = True
        Me.指針CmbBox.Location = New System.Drawing.Point(211, 507)
        Me.指針CmbBox.Name = "指針CmbBox"
        Me.指針CmbBox.Size = New System.Drawing.Size(113, 20)
        Me.指針CmbBox.TabIndex = 24
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.SystemColors.Window
        Me.Label69.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label69.Location = New System.Drawing.Point(12, 509)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(184, 19)
        Me.Label69.TabIndex = 41
        Me.Label69.Text = "擁壁工指針の適用年度"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(378, 67)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(14, 12)
        Me.Label74.TabIndex = 40
        Me.Label74.Text = "m"
        '
        '平坦TxtBox
        '
        Me.平坦TxtBox.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.平坦TxtBox.Location = New System.Drawing.Point(311, 64)
        Me.平坦TxtBox.Name = "平坦TxtBox"
        Me.平坦TxtBox.Size = New System.Drawing.Size(65, 19)
        Me.平坦TxtBox.TabIndex = 4
        Me.平坦TxtBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.平坦TxtBox, "嵩上げ盛土が無い場合は入力不要です。")
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(480, 85)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(40, 12)
        Me.Label72.TabIndex = 38
        Me.Label72.Text = "kN/m2"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(412, 85)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(17, 12)
        Me.Label73.TabIndex = 37
        Me.Label73.Text = "q="
        '
        '載荷2TxtBox
        '
        Me.載荷2TxtBox.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.載荷2TxtBox.Location = New System.Drawing.Point(434, 82)
        Me.載荷2TxtBox.Name = "載荷2TxtBox"
        Me.載荷2TxtBox.Size = New System.Drawing.Size(40, 19)
        Me.載荷2TxtBox.TabIndex = 8
        Me.載荷2TxtBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(351, 154)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(40, 12)
        Me.Label70.TabIndex = 35
        Me.Label70.Text = "kN/m2"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(289, 152)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(17, 12)
        Me.Label71.TabIndex = 34
        Me.Label71.Text = "q="
        '
        '載荷1TxtBox
        '
        Me.載荷1TxtBox.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.載荷1TxtBox.Location = New System.Drawing.Point(311, 149)
        Me.載荷1TxtBox.Name = "載荷1TxtBox"
        Me.載荷1TxtBox.Size = New System.Drawing.Size(40, 19)
        Me.載荷1TxtBox.TabIndex = 7
        Me.載荷1TxtBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(495, 102)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(17, 12)
        Me.Label53.TabIndex = 28
        Me.Label53.Text = "↓"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(456, 123)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(17, 12)
        Me.Label68.TabIndex = 31
        Me.Label68.Text = "↓"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(476, 112)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(17, 12)
        Me.Label67.TabIndex = 30
        Me.Label67.Text = "↓"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(400, 156)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(17, 12)
        Me.Label66.TabIndex = 29
        Me.Label66.Text = "↓"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(419, 145)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(17, 12)
        Me.Label64.TabIndex = 28
        Me.Label64.Text = "↓"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(438, 133)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(17, 12)
        Me.Label54.TabIndex = 27
        Me.Label54.Text = "↓"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(288, 171)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(101, 12)
        Me.Label51.TabIndex = 25
        Me.Label51.Text = "↓↓↓↓↓↓↓↓"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(281, 486)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(43, 12)
        Me.Label47.TabIndex = 24
        Me.Label47.Text = "N/mm2"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'σckTxtBox
        '
        Me.σckTxtBox.Location = New System.Drawing.Point(211, 482)
        Me.σckTxtBox.Name = "σckTxtBox"
        Me.σckTxtBox.Size = New System.Drawing.Size(65, 19)
        Me.σckTxtBox.TabIndex = 23
        Me.σckTxtBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.SystemColors.Window
        Me.Label48.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label48.Location = New System.Drawing.Point(12, 479)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(180, 19)
        Me.Label48.TabIndex = 22
        Me.Label48.Text = "コンクリートの設計基準強度：σck"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(10, 541)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(510, 28)
        Me.Label45.TabIndex = 21
        Me.Label45.Text = "「道路土工　擁壁工指針」では地震時の検討において、地震荷重と載荷重は同時に作用しないものとして、載荷重" & _
            "は無しとしています。"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(73, 267)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(14, 12)
        Me.Label26.TabIndex = 20
        Me.Label26.Text = "m"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(73, 138)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(14, 12)
        Me.Label25.TabIndex = 19
        Me.Label25.Text = "m"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(282, 396)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(14, 12)
        Me.Label24.TabIndex = 18
        Me.Label24.Text = "m"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(291, 67)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(14, 12)
        Me.Label23.TabIndex = 17
        Me.Label23.Text = "m"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(282, 455)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(40, 12)
        Me.Label17.TabIndex = 16
        Me.Label17.Text = "kN/m3"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'γｃTxtBox
        '
        Me.γｃTxtBox.Location = New System.Drawing.Point(211, 452)
        Me.γｃTxtBox.Name = "γｃTxtBox"
        Me.γｃTxtBox.Size = New System.Drawing.Size(65, 19)
        Me.γｃTxtBox.TabIndex = 15
        Me.γｃTxtBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.SystemColors.Window
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label22.Location = New System.Drawing.Point(12, 451)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(180, 19)
        Me.Label22.TabIndex = 14
        Me.Label22.Text = "コンクリートの単位体積重量：γc"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '背ＮLbl
        '
        Me.背ＮLbl.BackColor = System.Drawing.SystemColors.Window
        Me.背ＮLbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.背ＮLbl.Location = New System.Drawing.Point(303, 262)
        Me.背ＮLbl.Name = "背ＮLbl"
        Me.背ＮLbl.Size = New System.Drawing.Size(70, 19)
        Me.背ＮLbl.TabIndex = 13
        Me.背ＮLbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '盛NNumUpDwn
        '
        Me.盛NNumUpDwn.DecimalPlaces = 1
        Me.盛NNumUpDwn.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.盛NNumUpDwn.Location = New System.Drawing.Point(396, 116)
        Me.盛NNumUpDwn.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.盛NNumUpDwn.Name = "盛NNumUpDwn"
        Me.盛NNumUpDwn.Size = New System.Drawing.Size(40, 19)
        Me.盛NNumUpDwn.TabIndex = 6
        Me.盛NNumUpDwn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(373, 118)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(17, 12)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "1："
        '
        '前ＮNumUpDwn
        '
        Me.前ＮNumUpDwn.DecimalPlaces = 3
        Me.前ＮNumUpDwn.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.前ＮNumUpDwn.Location = New System.Drawing.Point(164, 262)
        Me.前ＮNumUpDwn.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.前ＮNumUpDwn.Name = "前ＮNumUpDwn"
        Me.前ＮNumUpDwn.Size = New System.Drawing.Size(50, 19)
        Me.前ＮNumUpDwn.TabIndex = 3
        Me.前ＮNumUpDwn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(141, 264)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 12)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "1："
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(597, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 12)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "kN/m2"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(530, 73)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 12)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "q="
        '
        '載荷3TxtBox
        '
        Me.載荷3TxtBox.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.載荷3TxtBox.Location = New System.Drawing.Point(551, 70)
        Me.載荷3TxtBox.Name = "載荷3TxtBox"
        Me.載荷3TxtBox.Size = New System.Drawing.Size(40, 19)
        Me.載荷3TxtBox.TabIndex = 9
        Me.載荷3TxtBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(532, 92)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(101, 12)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "↓↓↓↓↓↓↓↓"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        '盛高TxtBox
        '
        Me.盛高TxtBox.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.盛高TxtBox.Location = New System.Drawing.Point(6, 135)
        Me.盛高TxtBox.Name = "盛高TxtBox"
        Me.盛高TxtBox.Size = New System.Drawing.Size(65, 19)
        Me.盛高TxtBox.TabIndex = 5
        Me.盛高TxtBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '天幅TxtBox
        '
        Me.天幅TxtBox.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.天幅TxtBox.Location = New System.Drawing.Point(224, 64)
        Me.天幅TxtBox.Name = "天幅TxtBox"
        Me.天幅TxtBox.Size = New System.Drawing.Size(65, 19)
        Me.天幅TxtBox.TabIndex = 0
        Me.天幅TxtBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '壁高TxtBox
        '
        Me.壁高TxtBox.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.壁高TxtBox.Location = New System.Drawing.Point(6, 264)
        Me.壁高TxtBox.Name = "壁高TxtBox"
        Me.壁高TxtBox.Size = New System.Drawing.Size(65, 19)
        Me.壁高TxtBox.TabIndex = 1
        Me.壁高TxtBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '底幅TxtBox
        '
        Me.底幅TxtBox.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.底幅TxtBox.Location = New System.Drawing.Point(211, 393)
        Me.底幅TxtBox.Name = "底幅TxtBox"
        Me.底幅TxtBox.Size = New System.Drawing.Size(65, 19)
        Me.底幅TxtBox.TabIndex = 2
        Me.底幅TxtBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ShapeContainer3
        '
        Me.ShapeContainer3.Location = New System.Drawing.Point(3, 15)
        Me.ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape39, Me.LineShape38, Me.LineShape37, Me.LineShape36, Me.LineShape35, Me.LineShape34, Me.LineShape33, Me.LineShape32, Me.LineShape31, Me.LineShape30, Me.LineShape29, Me.LineShape28, Me.LineShape27, Me.LineShape26, Me.LineShape25, Me.LineShape24, Me.LineShape23, Me.LineShape22})
        Me.ShapeContainer3.Size = New System.Drawing.Size(644, 572)
        Me.ShapeContainer3.TabIndex = 42
        Me.ShapeContainer3.TabStop = False
        '
        'LineShape39
        '
        Me.LineShape39.Name = "LineShape39"
        Me.LineShape39.X1 = 95
        Me.LineShape39.X2 = 175
        Me.LineShape39.Y1 = 360
        Me.LineShape39.Y2 = 360
        '
        'LineShape38
        '
        Me.LineShape38.Name = "LineShape38"
        Me.LineShape38.X1 = 95
        Me.LineShape38.X2 = 95
        Me.LineShape38.Y1 = 100
        Me.LineShape38.Y2 = 360
        '
        'LineShape37
        '
        Me.LineShape37.Name = "LineShape37"
        Me.LineShape37.X1 = 95
        Me.LineShape37.X2 = 200
        Me.LineShape37.Y1 = 170
        Me.LineShape37.Y2 = 170
        '
        'LineShape36
        '
        Me.LineShape36.Name = "LineShape36"
        Me.LineShape36.X1 = 95
        Me.LineShape36.X2 = 300
        Me.LineShape36.Y1 = 100
        Me.LineShape36.Y2 = 100
        '
        'LineShape35
        '
        Me.LineShape35.Name = "LineShape35"
        Me.LineShape35.X1 = 195
        Me.LineShape35.X2 = 305
        Me.LineShape35.Y1 = 405
        Me.LineShape35.Y2 = 405
        '
        'LineShape34
        '
        Me.LineShape34.Name = "LineShape34"
        Me.LineShape34.X1 = 305
        Me.LineShape34.X2 = 305
        Me.LineShape34.Y1 = 370
        Me.LineShape34.Y2 = 405
        '
        'LineShape33
        '
        Me.LineShape33.Name = "LineShape33"
        Me.LineShape33.X1 = 195
        Me.LineShape33.X2 = 195
        Me.LineShape33.Y1 = 370
        Me.LineShape33.Y2 = 405
        '
        'LineShape32
        '
        Me.LineShape32.Name = "LineShape32"
        Me.LineShape32.X1 = 235
        Me.LineShape32.X2 = 390
        Me.LineShape32.Y1 = 75
        Me.LineShape32.Y2 = 75
        '
        'LineShape31
        '
        Me.LineShape31.Name = "LineShape31"
        Me.LineShape31.X1 = 390
        Me.LineShape31.X2 = 390
        Me.LineShape31.Y1 = 75
        Me.LineShape31.Y2 = 95
        '
        'LineShape30
        '
        Me.LineShape30.Name = "LineShape30"
        Me.LineShape30.X1 = 275
        Me.LineShape30.X2 = 275
        Me.LineShape30.Y1 = 75
        Me.LineShape30.Y2 = 150
        '
        'LineShape29
        '
        Me.LineShape29.Name = "LineShape29"
        Me.LineShape29.X1 = 235
        Me.LineShape29.X2 = 235
        Me.LineShape29.Y1 = 75
        Me.LineShape29.Y2 = 150
        '
        'LineShape28
        '
        Me.LineShape28.BorderWidth = 2
        Me.LineShape28.Name = "LineShape28"
        Me.LineShape28.X1 = 520
        Me.LineShape28.X2 = 630
        Me.LineShape28.Y1 = 95
        Me.LineShape28.Y2 = 95
        '
        'LineShape27
        '
        Me.LineShape27.BorderWidth = 2
        Me.LineShape27.Name = "LineShape27"
        Me.LineShape27.X1 = 395
        Me.LineShape27.X2 = 520
        Me.LineShape27.Y1 = 170
        Me.LineShape27.Y2 = 95
        '
        'LineShape26
        '
        Me.LineShape26.BorderWidth = 2
        Me.LineShape26.Name = "LineShape26"
        Me.LineShape26.X1 = 275
        Me.LineShape26.X2 = 395
        Me.LineShape26.Y1 = 170
        Me.LineShape26.Y2 = 170
        '
        'LineShape25
        '
        Me.LineShape25.BorderWidth = 2
        Me.LineShape25.Name = "LineShape25"
        Me.LineShape25.X1 = 195
        Me.LineShape25.X2 = 305
        Me.LineShape25.Y1 = 360
        Me.LineShape25.Y2 = 360
        '
        'LineShape24
        '
        Me.LineShape24.BorderWidth = 2
        Me.LineShape24.Name = "LineShape24"
        Me.LineShape24.X1 = 235
        Me.LineShape24.X2 = 195
        Me.LineShape24.Y1 = 170
        Me.LineShape24.Y2 = 360
        '
        'LineShape23
        '
        Me.LineShape23.BorderWidth = 2
        Me.LineShape23.Name = "LineShape23"
        Me.LineShape23.X1 = 235
        Me.LineShape23.X2 = 275
        Me.LineShape23.Y1 = 170
        Me.LineShape23.Y2 = 170
        '
        'LineShape22
        '
        Me.LineShape22.BorderWidth = 2
        Me.LineShape22.Name = "LineShape22"
        Me.LineShape22.X1 = 275
        Me.LineShape22.X2 = 305
        Me.LineShape22.Y1 = 170
        Me.LineShape22.Y2 = 360
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.GroupBox7)
        Me.TabPage2.Controls.Add(Me.GroupBox6)
        Me.TabPage2.Controls.Add(Me.GroupBox5)
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1042, 624)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "計算結果(擁壁の安定性の照査)"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label90)
        Me.GroupBox7.Controls.Add(Me.Label89)
        Me.GroupBox7.Controls.Add(Me.Label88)
        Me.GroupBox7.Controls.Add(Me.Label86)
        Me.GroupBox7.Controls.Add(Me.Label83)
        Me.GroupBox7.Controls.Add(Me.Label80)
        Me.GroupBox7.Controls.Add(Me.Label52)
        Me.GroupBox7.Controls.Add(Me.支持許容式q2Lbl)
        Me.GroupBox7.Controls.Add(Me.反力許容値q2Lbl)
        Me.GroupBox7.Controls.Add(Me.反力q2判定式Lbl)
        Me.GroupBox7.Controls.Add(Me.反力q2Lbl)
        Me.GroupBox7.Controls.Add(Me.Label55)
        Me.GroupBox7.Controls.Add(Me.反力判定Lbl)
        Me.GroupBox7.Controls.Add(Me.支持許容式q1Lbl)
        Me.GroupBox7.Controls.Add(Me.反力許容値q1Lbl)
        Me.GroupBox7.Controls.Add(Me.反力q1判定式Lbl)
        Me.GroupBox7.Controls.Add(Me.反力q1Lbl)
        Me.GroupBox7.Controls.Add(Me.支持力条件Lbl)
        Me.GroupBox7.Controls.Add(Me.Label50)
        Me.GroupBox7.Controls.Add(Me.滑動判定Lbl)
        Me.GroupBox7.Controls.Add(Me.滑動許容値Lbl)
        Me.GroupBox7.Controls.Add(Me.滑動判定式Lbl)
        Me.GroupBox7.Controls.Add(Me.滑動安全率Lbl)
        Me.GroupBox7.Controls.Add(Me.Label49)
        Me.GroupBox7.Controls.Add(Me.滑動条件Lbl)
        Me.GroupBox7.Controls.Add(Me.Label43)
        Me.GroupBox7.Controls.Add(Me.転倒判定Lbl)
        Me.GroupBox7.Controls.Add(Me.転倒条件Lbl)
        Me.GroupBox7.Controls.Add(Me.転倒許容式Lbl)
        Me.GroupBox7.Controls.Add(Me.転倒許容値Lbl)
        Me.GroupBox7.Controls.Add(Me.Label46)
        Me.GroupBox7.Controls.Add(Me.転倒判定式Lbl)
        Me.GroupBox7.Controls.Add(Me.偏心判定eLbl)
        Me.GroupBox7.Controls.Add(Me.Label40)
        Me.GroupBox7.Location = New System.Drawing.Point(528, 247)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(490, 358)
        Me.GroupBox7.TabIndex = 4
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "判定"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(356, 303)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(40, 12)
        Me.Label90.TabIndex = 52
        Me.Label90.Text = "kN/m2"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(356, 270)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(40, 12)
        Me.Label89.TabIndex = 51
        Me.Label89.Text = "kN/m2"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(148, 303)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(40, 12)
        Me.Label88.TabIndex = 50
        Me.Label88.Text = "kN/m2"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(147, 272)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(40, 12)
        Me.Label86.TabIndex = 13
        Me.Label86.Text = "kN/m2"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(333, 77)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(14, 12)
        Me.Label83.TabIndex = 49
        Me.Label83.Text = "m"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(148, 77)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(14, 12)
        Me.Label80.TabIndex = 48
        Me.Label80.Text = "m"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(47, 303)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(23, 12)
        Me.Label52.TabIndex = 47
        Me.Label52.Text = "q2="
        '
        '支持許容式q2Lbl
        '
        Me.支持許容式q2Lbl.Location = New System.Drawing.Point(243, 303)
        Me.支持許容式q2Lbl.Name = "支持許容式q2Lbl"
        Me.支持許容式q2Lbl.Size = New System.Drawing.Size(32, 20)
        Me.支持許容式q2Lbl.TabIndex = 46
        Me.支持許容式q2Lbl.Text = "qa="
        Me.支持許容式q2Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '反力許容値q2Lbl
        '
        Me.反力許容値q2Lbl.BackColor = System.Drawing.SystemColors.Window
        Me.反力許容値q2Lbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.反力許容値q2Lbl.Location = New System.Drawing.Point(280, 299)
        Me.反力許容値q2Lbl.Name = "反力許容値q2Lbl"
        Me.反力許容値q2Lbl.Size = New System.Drawing.Size(70, 20)
        Me.反力許容値q2Lbl.TabIndex = 45
        Me.反力許容値q2Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '反力q2判定式Lbl
        '
        Me.反力q2判定式Lbl.BackColor = System.Drawing.SystemColors.Window
        Me.反力q2判定式Lbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.反力q2判定式Lbl.Location = New System.Drawing.Point(200, 299)
        Me.反力q2判定式Lbl.Name = "反力q2判定式Lbl"
        Me.反力q2判定式Lbl.Size = New System.Drawing.Size(37, 20)
        Me.反力q2判定式Lbl.TabIndex = 44
        Me.反力q2判定式Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '反力q2Lbl
        '
        Me.反力q2Lbl.BackColor = System.Drawing.SystemColors.Window
        Me.反力q2Lbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.反力q2Lbl.Location = New System.Drawing.Point(71, 299)
        Me.反力q2Lbl.Name = "反力q2Lbl"
        Me.反力q2Lbl.Size = New System.Drawing.Size(70, 20)
        Me.反力q2Lbl.TabIndex = 43
        Me.反力q2Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(47, 268)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(23, 12)
        Me.Label55.TabIndex = 42
        Me.Label55.Text = "q1="
        '
        '反力判定Lbl
        '
        Me.反力判定Lbl.BackColor = System.Drawing.SystemColors.Window
        Me.反力判定Lbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.反力判定Lbl.Location = New System.Drawing.Point(408, 282)
        Me.反力判定Lbl.Name = "反力判定Lbl"
        Me.反力判定Lbl.Size = New System.Drawing.Size(70, 20)
        Me.反力判定Lbl.TabIndex = 41
        Me.反力判定Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '支持許容式q1Lbl
        '
        Me.支持許容式q1Lbl.Location = New System.Drawing.Point(243, 268)
        Me.支持許容式q1Lbl.Name = "支持許容式q1Lbl"
        Me.支持許容式q1Lbl.Size = New System.Drawing.Size(32, 20)
        Me.支持許容式q1Lbl.TabIndex = 40
        Me.支持許容式q1Lbl.Text = "qa="
        Me.支持許容式q1Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '反力許容値q1Lbl
        '
        Me.反力許容値q1Lbl.BackColor = System.Drawing.SystemColors.Window
        Me.反力許容値q1Lbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.反力許容値q1Lbl.Location = New System.Drawing.Point(280, 264)
        Me.反力許容値q1Lbl.Name = "反力許容値q1Lbl"
        Me.反力許容値q1Lbl.Size = New System.Drawing.Size(70, 20)
        Me.反力許容値q1Lbl.TabIndex = 39
        Me.反力許容値q1Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '反力q1判定式Lbl
        '
        Me.反力q1判定式Lbl.BackColor = System.Drawing.SystemColors.Window
        Me.反力q1判定式Lbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.反力q1判定式Lbl.Location = New System.Drawing.Point(200, 264)
        Me.反力q1判定式Lbl.Name = "反力q1判定式Lbl"
        Me.反力q1判定式Lbl.Size = New System.Drawing.Size(37, 20)
        Me.反力q1判定式Lbl.TabIndex = 37
        Me.反力q1判定式Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '反力q1Lbl
        '
        Me.反力q1Lbl.BackColor = System.Drawing.SystemColors.Window
        Me.反力q1Lbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.反力q1Lbl.Location = New System.Drawing.Point(71, 264)
        Me.反力q1Lbl.Name = "反力q1Lbl"
        Me.反力q1Lbl.Size = New System.Drawing.Size(70, 20)
        Me.反力q1Lbl.TabIndex = 36
        Me.反力q1Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '支持力条件Lbl
        '
        Me.支持力条件Lbl.AutoSize = True
        Me.支持力条件Lbl.Location = New System.Drawing.Point(47, 239)
        Me.支持力条件Lbl.Name = "支持力条件Lbl"
        Me.支持力条件Lbl.Size = New System.Drawing.Size(220, 12)
        Me.支持力条件Lbl.TabIndex = 35
        Me.支持力条件Lbl.Text = "地盤反力q1及びq2≦許容支持力qaならＯＫ"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(19, 219)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(119, 12)
        Me.Label50.TabIndex = 34
        Me.Label50.Text = "３）支持力に対する安定"
        '
        '滑動判定Lbl
        '
        Me.滑動判定Lbl.BackColor = System.Drawing.SystemColors.Window
        Me.滑動判定Lbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.滑動判定Lbl.Location = New System.Drawing.Point(408, 168)
        Me.滑動判定Lbl.Name = "滑動判定Lbl"
        Me.滑動判定Lbl.Size = New System.Drawing.Size(70, 20)
        Me.滑動判定Lbl.TabIndex = 33
        Me.滑動判定Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '滑動許容値Lbl
        '
        Me.滑動許容値Lbl.BackColor = System.Drawing.SystemColors.Window
        Me.滑動許容値Lbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.滑動許容値Lbl.Location = New System.Drawing.Point(257, 168)
        Me.滑動許容値Lbl.Name = "滑動許容値Lbl"
        Me.滑動許容値Lbl.Size = New System.Drawing.Size(70, 20)
        Me.滑動許容値Lbl.TabIndex = 32
        Me.滑動許容値Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '滑動判定式Lbl
        '
        Me.滑動判定式Lbl.BackColor = System.Drawing.SystemColors.Window
        Me.滑動判定式Lbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.滑動判定式Lbl.Location = New System.Drawing.Point(174, 168)
        Me.滑動判定式Lbl.Name = "滑動判定式Lbl"
        Me.滑動判定式Lbl.Size = New System.Drawing.Size(37, 20)
        Me.滑動判定式Lbl.TabIndex = 31
        Me.滑動判定式Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '滑動安全率Lbl
        '
        Me.滑動安全率Lbl.BackColor = System.Drawing.SystemColors.Window
        Me.滑動安全率Lbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.滑動安全率Lbl.Location = New System.Drawing.Point(71, 168)
        Me.滑動安全率Lbl.Name = "滑動安全率Lbl"
        Me.滑動安全率Lbl.Size = New System.Drawing.Size(70, 20)
        Me.滑動安全率Lbl.TabIndex = 30
        Me.滑動安全率Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(47, 172)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(24, 12)
        Me.Label49.TabIndex = 29
        Me.Label49.Text = "Fs="
        '
        '滑動条件Lbl
        '
        Me.滑動条件Lbl.AutoSize = True
        Me.滑動条件Lbl.Location = New System.Drawing.Point(47, 147)
        Me.滑動条件Lbl.Name = "滑動条件Lbl"
        Me.滑動条件Lbl.Size = New System.Drawing.Size(141, 12)
        Me.滑動条件Lbl.TabIndex = 28
        Me.滑動条件Lbl.Text = "滑動安全率Fs≧1.5ならＯＫ"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(19, 122)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(107, 12)
        Me.Label43.TabIndex = 27
        Me.Label43.Text = "２）滑動に対する安定"
        '
        '転倒判定Lbl
        '
        Me.転倒判定Lbl.BackColor = System.Drawing.SystemColors.Window
        Me.転倒判定Lbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.転倒判定Lbl.Location = New System.Drawing.Point(408, 69)
        Me.転倒判定Lbl.Name = "転倒判定Lbl"
        Me.転倒判定Lbl.Size = New System.Drawing.Size(70, 20)
        Me.転倒判定Lbl.TabIndex = 26
        Me.転倒判定Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '転倒条件Lbl
        '
        Me.転倒条件Lbl.AutoSize = True
        Me.転倒条件Lbl.Location = New System.Drawing.Point(48, 52)
        Me.転倒条件Lbl.Name = "転倒条件Lbl"
        Me.転倒条件Lbl.Size = New System.Drawing.Size(161, 12)
        Me.転倒条件Lbl.TabIndex = 25
        Me.転倒条件Lbl.Text = "偏心量e≦底盤幅Ｂ／６ならＯＫ"
        '
        '転倒許容式Lbl
        '
        Me.転倒許容式Lbl.AutoSize = True
        Me.転倒許容式Lbl.Location = New System.Drawing.Point(220, 77)
        Me.転倒許容式Lbl.Name = "転倒許容式Lbl"
        Me.転倒許容式Lbl.Size = New System.Drawing.Size(31, 12)
        Me.転倒許容式Lbl.TabIndex = 24
        Me.転倒許容式Lbl.Text = "B/6="
        '
        '転倒許容値Lbl
        '
        Me.転倒許容値Lbl.BackColor = System.Drawing.SystemColors.Window
        Me.転倒許容値Lbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.転倒許容値Lbl.Location = New System.Drawing.Point(257, 73)
        Me.転倒許容値Lbl.Name = "転倒許容値Lbl"
        Me.転倒許容値Lbl.Size = New System.Drawing.Size(70, 20)
        Me.転倒許容値Lbl.TabIndex = 23
        Me.転倒許容値Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(55, 77)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(17, 12)
        Me.Label46.TabIndex = 22
        Me.Label46.Text = "e="
        '
        '転倒判定式Lbl
        '
        Me.転倒判定式Lbl.BackColor = System.Drawing.SystemColors.Window
        Me.転倒判定式Lbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.転倒判定式Lbl.Location = New System.Drawing.Point(174, 73)
        Me.転倒判定式Lbl.Name = "転倒判定式Lbl"
        Me.転倒判定式Lbl.Size = New System.Drawing.Size(37, 20)
        Me.転倒判定式Lbl.TabIndex = 21
        Me.転倒判定式Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '偏心判定eLbl
        '
        Me.偏心判定eLbl.BackColor = System.Drawing.SystemColors.Window
        Me.偏心判定eLbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.偏心判定eLbl.Location = New System.Drawing.Point(72, 73)
        Me.偏心判定eLbl.Name = "偏心判定eLbl"
        Me.偏心判定eLbl.Size = New System.Drawing.Size(70, 20)
        Me.偏心判定eLbl.TabIndex = 20
        Me.偏心判定eLbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(19, 28)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(107, 12)
        Me.Label40.TabIndex = 0
        Me.Label40.Text = "１）転倒に対する安定"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label38)
        Me.GroupBox6.Controls.Add(Me.偏心量Lbl)
        Me.GroupBox6.Controls.Add(Me.Label41)
        Me.GroupBox6.Controls.Add(Me.Label42)
        Me.GroupBox6.Controls.Add(Me.合力作用位置Lbl)
        Me.GroupBox6.Controls.Add(Me.Label44)
        Me.GroupBox6.Controls.Add(Me.荷重集計DataGrdVw)
        Me.GroupBox6.Location = New System.Drawing.Point(528, 13)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(490, 220)
        Me.GroupBox6.TabIndex = 3
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "荷重の集計"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(263, 184)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(14, 12)
        Me.Label38.TabIndex = 20
        Me.Label38.Text = "m"
        '
        '偏心量Lbl
        '
        Me.偏心量Lbl.BackColor = System.Drawing.SystemColors.Window
        Me.偏心量Lbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.偏心量Lbl.Location = New System.Drawing.Point(187, 176)
        Me.偏心量Lbl.Name = "偏心量Lbl"
        Me.偏心量Lbl.Size = New System.Drawing.Size(70, 20)
        Me.偏心量Lbl.TabIndex = 19
        Me.偏心量Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.SystemColors.Window
        Me.Label41.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label41.Location = New System.Drawing.Point(22, 176)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(150, 20)
        Me.Label41.TabIndex = 18
        Me.Label41.Text = "荷重の偏心量：e"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(263, 149)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(14, 12)
        Me.Label42.TabIndex = 17
        Me.Label42.Text = "m"
        '
        '合力作用位置Lbl
        '
        Me.合力作用位置Lbl.BackColor = System.Drawing.SystemColors.Window
        Me.合力作用位置Lbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.合力作用位置Lbl.Location = New System.Drawing.Point(187, 141)
        Me.合力作用位置Lbl.Name = "合力作用位置Lbl"
        Me.合力作用位置Lbl.Size = New System.Drawing.Size(70, 20)
        Me.合力作用位置Lbl.TabIndex = 16
        Me.合力作用位置Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.SystemColors.Window
        Me.Label44.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label44.Location = New System.Drawing.Point(22, 141)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(150, 20)
        Me.Label44.TabIndex = 15
        Me.Label44.Text = "合力作用位置：d"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '荷重集計DataGrdVw
        '
        Me.荷重集計DataGrdVw.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.荷重集計DataGrdVw.Location = New System.Drawing.Point(22, 27)
        Me.荷重集計DataGrdVw.Name = "荷重集計DataGrdVw"
        Me.荷重集計DataGrdVw.RowTemplate.Height = 21
        Me.荷重集計DataGrdVw.Size = New System.Drawing.Size(447, 99)
        Me.荷重集計DataGrdVw.TabIndex = 0
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label63)
        Me.GroupBox5.Controls.Add(Me.慣性力Lbl)
        Me.GroupBox5.Controls.Add(Me.Label65)
        Me.GroupBox5.Controls.Add(Me.Label56)
        Me.GroupBox5.Controls.Add(Me.躯体重心YcLbl)
        Me.GroupBox5.Controls.Add(Me.Label58)
        Me.GroupBox5.Controls.Add(Me.Label36)
        Me.GroupBox5.Controls.Add(Me.躯体重心XcLbl)
        Me.GroupBox5.Controls.Add(Me.Label39)
        Me.GroupBox5.Controls.Add(Me.Label35)
        Me.GroupBox5.Controls.Add(Me.躯体重量Lbl)
        Me.GroupBox5.Controls.Add(Me.Label37)
        Me.GroupBox5.Location = New System.Drawing.Point(15, 12)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(490, 161)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "自重"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(260, 67)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(34, 12)
        Me.Label63.TabIndex = 20
        Me.Label63.Text = "kN/m"
        '
        '慣性力Lbl
        '
        Me.慣性力Lbl.BackColor = System.Drawing.SystemColors.Window
        Me.慣性力Lbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.慣性力Lbl.Location = New System.Drawing.Point(184, 59)
        Me.慣性力Lbl.Name = "慣性力Lbl"
        Me.慣性力Lbl.Size = New System.Drawing.Size(70, 20)
        Me.慣性力Lbl.TabIndex = 19
        Me.慣性力Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.SystemColors.Window
        Me.Label65.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label65.Location = New System.Drawing.Point(19, 59)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(150, 20)
        Me.Label65.TabIndex = 18
        Me.Label65.Text = "慣性力：Hc"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(260, 131)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(14, 12)
        Me.Label56.TabIndex = 17
        Me.Label56.Text = "m"
        '
        '躯体重心YcLbl
        '
        Me.躯体重心YcLbl.BackColor = System.Drawing.SystemColors.Window
        Me.躯体重心YcLbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.躯体重心YcLbl.Location = New System.Drawing.Point(184, 123)
        Me.躯体重心YcLbl.Name = "躯体重心YcLbl"
        Me.躯体重心YcLbl.Size = New System.Drawing.Size(70, 20)
        Me.躯体重心YcLbl.TabIndex = 16
        Me.躯体重心YcLbl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label58
        '
        Me.Label58.BackColor = System.Drawing.SystemColors.Window
        Me.Label58.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label58.Location = New System.Drawing.Point(19, 123)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(150, 20)
        Me.Label58.TabIndex = 15
        Me.Label58.Text = "躯体重心：Yc"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(260, 94)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(14, 12)
        Me.Label36.TabIndex = 14
        Me.Label36.Text = "m"
        '
        '躯体重心XcLbl
        '
        Me.躯体重心XcLbl.BackColor = System.Drawing.SystemColors.Window
        Me.躯体重心XcLbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.躯体重心XcLbl.Location = New System.Drawing.Point(184, 90)
        Me.躯体重心XcLbl.Name = "躯体重心XcLbl"
        Me.躯体重心XcLbl.Size = New System.Drawing.Size(70, 20)
        Me.躯体重心XcLbl.TabIndex = 13
        Me.躯体重心XcLbl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.SystemColors.Window
        Me.Label39.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label39.Location = New System.Drawing.Point(19, 90)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(150, 20)
        Me.Label39.TabIndex = 12
        Me.Label39.Text = "躯体重心：Xc"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(260, 35)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(34, 12)
        Me.Label35.TabIndex = 11
        Me.Label35.Text = "kN/m"
        '
        '躯体重量Lbl
        '
        Me.躯体重量Lbl.BackColor = System.Drawing.SystemColors.Window
        Me.躯体重量Lbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.躯体重量Lbl.Location = New System.Drawing.Point(184, 27)
        Me.躯体重量Lbl.Name = "躯体重量Lbl"
        Me.躯体重量Lbl.Size = New System.Drawing.Size(70, 20)
        Me.躯体重量Lbl.TabIndex = 10
        Me.躯体重量Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.SystemColors.Window
        Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label37.Location = New System.Drawing.Point(19, 27)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(150, 20)
        Me.Label37.TabIndex = 9
        Me.Label37.Text = "躯体重量：Wc"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label34)
        Me.GroupBox4.Controls.Add(Me.PahLbl)
        Me.GroupBox4.Controls.Add(Me.Label33)
        Me.GroupBox4.Controls.Add(Me.PavLbl)
        Me.GroupBox4.Controls.Add(Me.Label32)
        Me.GroupBox4.Controls.Add(Me.PamaxLbl)
        Me.GroupBox4.Controls.Add(Me.Label31)
        Me.GroupBox4.Controls.Add(Me.ωamaxLbl)
        Me.GroupBox4.Controls.Add(Me.Label30)
        Me.GroupBox4.Controls.Add(Me.Label29)
        Me.GroupBox4.Controls.Add(Me.Label28)
        Me.GroupBox4.Controls.Add(Me.Label27)
        Me.GroupBox4.Controls.Add(Me.土圧解析DataGrdVw)
        Me.GroupBox4.Location = New System.Drawing.Point(15, 185)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(490, 420)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "土圧解析"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(260, 385)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(34, 12)
        Me.Label34.TabIndex = 12
        Me.Label34.Text = "kN/m"
        '
        'PahLbl
        '
        Me.PahLbl.BackColor = System.Drawing.SystemColors.Window
        Me.PahLbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PahLbl.Location = New System.Drawing.Point(184, 377)
        Me.PahLbl.Name = "PahLbl"
        Me.PahLbl.Size = New System.Drawing.Size(70, 20)
        Me.PahLbl.TabIndex = 11
        Me.PahLbl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(260, 352)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(34, 12)
        Me.Label33.TabIndex = 10
        Me.Label33.Text = "kN/m"
        '
        'PavLbl
        '
        Me.PavLbl.BackColor = System.Drawing.SystemColors.Window
        Me.PavLbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PavLbl.Location = New System.Drawing.Point(184, 344)
        Me.PavLbl.Name = "PavLbl"
        Me.PavLbl.Size = New System.Drawing.Size(70, 20)
        Me.PavLbl.TabIndex = 9
        Me.PavLbl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(260, 317)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(34, 12)
        Me.Label32.TabIndex = 8
        Me.Label32.Text = "kN/m"
        '
        'PamaxLbl
        '
        Me.PamaxLbl.BackColor = System.Drawing.SystemColors.Window
        Me.PamaxLbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PamaxLbl.Location = New System.Drawing.Point(184, 309)
        Me.PamaxLbl.Name = "PamaxLbl"
        Me.PamaxLbl.Size = New System.Drawing.Size(70, 20)
        Me.PamaxLbl.TabIndex = 7
        Me.PamaxLbl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(260, 281)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(17, 12)
        Me.Label31.TabIndex = 6
        Me.Label31.Text = "°"
        '
        'ωamaxLbl
        '
        Me.ωamaxLbl.BackColor = System.Drawing.SystemColors.Window
        Me.ωamaxLbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ωamaxLbl.Location = New System.Drawing.Point(184, 277)
        Me.ωamaxLbl.Name = "ωamaxLbl"
        Me.ωamaxLbl.Size = New System.Drawing.Size(70, 20)
        Me.ωamaxLbl.TabIndex = 5
        Me.ωamaxLbl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.SystemColors.Window
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label30.Location = New System.Drawing.Point(19, 377)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(150, 20)
        Me.Label30.TabIndex = 4
        Me.Label30.Text = "主働土圧の水平成分：Pah"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.SystemColors.Window
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label29.Location = New System.Drawing.Point(19, 344)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(150, 20)
        Me.Label29.TabIndex = 3
        Me.Label29.Text = "主働土圧の鉛直成分：Pav"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.SystemColors.Window
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label28.Location = New System.Drawing.Point(19, 309)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(150, 20)
        Me.Label28.TabIndex = 2
        Me.Label28.Text = "土圧合力の最大値：Pamax"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.SystemColors.Window
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label27.Location = New System.Drawing.Point(19, 277)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(150, 20)
        Me.Label27.TabIndex = 1
        Me.Label27.Text = "最大合力時のすべり角：ωa"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '土圧解析DataGrdVw
        '
        Me.土圧解析DataGrdVw.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.土圧解析DataGrdVw.Location = New System.Drawing.Point(19, 30)
        Me.土圧解析DataGrdVw.Name = "土圧解析DataGrdVw"
        Me.土圧解析DataGrdVw.RowTemplate.Height = 21
        Me.土圧解析DataGrdVw.Size = New System.Drawing.Size(450, 220)
        Me.土圧解析DataGrdVw.TabIndex = 0
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage4.Controls.Add(Me.GroupBox10)
        Me.TabPage4.Controls.Add(Me.GroupBox9)
        Me.TabPage4.Controls.Add(Me.GroupBox11)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(1042, 624)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "計算結果(部材の安全性の照査)"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label96)
        Me.GroupBox10.Controls.Add(Me.Label95)
        Me.GroupBox10.Controls.Add(Me.Label94)
        Me.GroupBox10.Controls.Add(Me.Label93)
        Me.GroupBox10.Controls.Add(Me.Label92)
        Me.GroupBox10.Controls.Add(Me.Label91)
        Me.GroupBox10.Controls.Add(Me.τa名Lbl)
        Me.GroupBox10.Controls.Add(Me.σc2a名Lbl)
        Me.GroupBox10.Controls.Add(Me.σc1a名Lbl)
        Me.GroupBox10.Controls.Add(Me.σc2判定Lbl)
        Me.GroupBox10.Controls.Add(Me.σc2aLbl)
        Me.GroupBox10.Controls.Add(Me.σc2判定式Lbl)
        Me.GroupBox10.Controls.Add(Me.σc2Lbl)
        Me.GroupBox10.Controls.Add(Me.Label82)
        Me.GroupBox10.Controls.Add(Me.τm判定Lbl)
        Me.GroupBox10.Controls.Add(Me.τaLbl)
        Me.GroupBox10.Controls.Add(Me.τm判定式Lbl)
        Me.GroupBox10.Controls.Add(Me.τmLbl)
        Me.GroupBox10.Controls.Add(Me.σc2名Lbl)
        Me.GroupBox10.Controls.Add(Me.σc1判定Lbl)
        Me.GroupBox10.Controls.Add(Me.σc1aLbl)
        Me.GroupBox10.Controls.Add(Me.σc1判定式Lbl)
        Me.GroupBox10.Controls.Add(Me.σc1Lbl)
        Me.GroupBox10.Controls.Add(Me.σc1名Lbl)
        Me.GroupBox10.Controls.Add(Me.許容応力度条件Lbl)
        Me.GroupBox10.Controls.Add(Me.Label76)
        Me.GroupBox10.Location = New System.Drawing.Point(20, 320)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(547, 198)
        Me.GroupBox10.TabIndex = 1
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "判定"
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(134, 151)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(43, 12)
        Me.Label96.TabIndex = 92
        Me.Label96.Text = "N/mm2"
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(134, 117)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(43, 12)
        Me.Label95.TabIndex = 92
        Me.Label95.Text = "N/mm2"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(134, 83)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(43, 12)
        Me.Label94.TabIndex = 91
        Me.Label94.Text = "N/mm2"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(423, 151)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(43, 12)
        Me.Label93.TabIndex = 90
        Me.Label93.Text = "N/mm2"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(423, 117)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(43, 12)
        Me.Label92.TabIndex = 89
        Me.Label92.Text = "N/mm2"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(423, 83)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(43, 12)
        Me.Label91.TabIndex = 88
        Me.Label91.Text = "N/mm2"
        '
        'τa名Lbl
        '
        Me.τa名Lbl.Location = New System.Drawing.Point(226, 147)
        Me.τa名Lbl.Name = "τa名Lbl"
        Me.τa名Lbl.Size = New System.Drawing.Size(125, 20)
        Me.τa名Lbl.TabIndex = 87
        Me.τa名Lbl.Text = "許容せん断応力度:τa="
        Me.τa名Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'σc2a名Lbl
        '
        Me.σc2a名Lbl.Location = New System.Drawing.Point(226, 113)
        Me.σc2a名Lbl.Name = "σc2a名Lbl"
        Me.σc2a名Lbl.Size = New System.Drawing.Size(125, 20)
        Me.σc2a名Lbl.TabIndex = 86
        Me.σc2a名Lbl.Text = "許容圧縮応力度:σca="
        Me.σc2a名Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'σc1a名Lbl
        '
        Me.σc1a名Lbl.Location = New System.Drawing.Point(226, 79)
        Me.σc1a名Lbl.Name = "σc1a名Lbl"
        Me.σc1a名Lbl.Size = New System.Drawing.Size(125, 20)
        Me.σc1a名Lbl.TabIndex = 85
        Me.σc1a名Lbl.Text = "許容圧縮応力度:σca="
        Me.σc1a名Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'σc2判定Lbl
        '
        Me.σc2判定Lbl.BackColor = System.Drawing.SystemColors.Window
        Me.σc2判定Lbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.σc2判定Lbl.Location = New System.Drawing.Point(472, 113)
        Me.σc2判定Lbl.Name = "σc2判定Lbl"
        Me.σc2判定Lbl.Size = New System.Drawing.Size(50, 20)
        Me.σc2判定Lbl.TabIndex = 84
        Me.σc2判定Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'σc2aLbl
        '
        Me.σc2aLbl.BackColor = System.Drawing.SystemColors.Window
        Me.σc2aLbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.σc2aLbl.Location = New System.Drawing.Point(357, 113)
        Me.σc2aLbl.Name = "σc2aLbl"
        Me.σc2aLbl.Size = New System.Drawing.Size(60, 20)
        Me.σc2aLbl.TabIndex = 83
        Me.σc2aLbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'σc2判定式Lbl
        '
        Me.σc2判定式Lbl.BackColor = System.Drawing.SystemColors.Window
        Me.σc2判定式Lbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.σc2判定式Lbl.Location = New System.Drawing.Point(183, 113)
        Me.σc2判定式Lbl.Name = "σc2判定式Lbl"
        Me.σc2判定式Lbl.Size = New System.Drawing.Size(37, 20)
        Me.σc2判定式Lbl.TabIndex = 82
        Me.σc2判定式Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'σc2Lbl
        '
        Me.σc2Lbl.BackColor = System.Drawing.SystemColors.Window
        Me.σc2Lbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.σc2Lbl.Location = New System.Drawing.Point(68, 113)
        Me.σc2Lbl.Name = "σc2Lbl"
        Me.σc2Lbl.Size = New System.Drawing.Size(60, 20)
        Me.σc2Lbl.TabIndex = 81
        Me.σc2Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(34, 151)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(32, 12)
        Me.Label82.TabIndex = 80
        Me.Label82.Text = "τm="
        '
        'τm判定Lbl
        '
        Me.τm判定Lbl.BackColor = System.Drawing.SystemColors.Window
        Me.τm判定Lbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.τm判定Lbl.Location = New System.Drawing.Point(472, 147)
        Me.τm判定Lbl.Name = "τm判定Lbl"
        Me.τm判定Lbl.Size = New System.Drawing.Size(50, 20)
        Me.τm判定Lbl.TabIndex = 79
        Me.τm判定Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'τaLbl
        '
        Me.τaLbl.BackColor = System.Drawing.SystemColors.Window
        Me.τaLbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.τaLbl.Location = New System.Drawing.Point(357, 147)
        Me.τaLbl.Name = "τaLbl"
        Me.τaLbl.Size = New System.Drawing.Size(60, 20)
        Me.τaLbl.TabIndex = 78
        Me.τaLbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'τm判定式Lbl
        '
        Me.τm判定式Lbl.BackColor = System.Drawing.SystemColors.Window
        Me.τm判定式Lbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.τm判定式Lbl.Location = New System.Drawing.Point(183, 147)
        Me.τm判定式Lbl.Name = "τm判定式Lbl"
        Me.τm判定式Lbl.Size = New System.Drawing.Size(37, 20)
        Me.τm判定式Lbl.TabIndex = 77
        Me.τm判定式Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'τmLbl
        '
        Me.τmLbl.BackColor = System.Drawing.SystemColors.Window
        Me.τmLbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.τmLbl.Location = New System.Drawing.Point(68, 147)
        Me.τmLbl.Name = "τmLbl"
        Me.τmLbl.Size = New System.Drawing.Size(60, 20)
        Me.τmLbl.TabIndex = 76
        Me.τmLbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'σc2名Lbl
        '
        Me.σc2名Lbl.AutoSize = True
        Me.σc2名Lbl.Location = New System.Drawing.Point(31, 117)
        Me.σc2名Lbl.Name = "σc2名Lbl"
        Me.σc2名Lbl.Size = New System.Drawing.Size(35, 12)
        Me.σc2名Lbl.TabIndex = 75
        Me.σc2名Lbl.Text = "σc2="
        '
        'σc1判定Lbl
        '
        Me.σc1判定Lbl.BackColor = System.Drawing.SystemColors.Window
        Me.σc1判定Lbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.σc1判定Lbl.Location = New System.Drawing.Point(472, 79)
        Me.σc1判定Lbl.Name = "σc1判定Lbl"
        Me.σc1判定Lbl.Size = New System.Drawing.Size(50, 20)
        Me.σc1判定Lbl.TabIndex = 74
        Me.σc1判定Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'σc1aLbl
        '
        Me.σc1aLbl.BackColor = System.Drawing.SystemColors.Window
        Me.σc1aLbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.σc1aLbl.Location = New System.Drawing.Point(357, 79)
        Me.σc1aLbl.Name = "σc1aLbl"
        Me.σc1aLbl.Size = New System.Drawing.Size(60, 20)
        Me.σc1aLbl.TabIndex = 73
        Me.σc1aLbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'σc1判定式Lbl
        '
        Me.σc1判定式Lbl.BackColor = System.Drawing.SystemColors.Window
        Me.σc1判定式Lbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.σc1判定式Lbl.Location = New System.Drawing.Point(183, 79)
        Me.σc1判定式Lbl.Name = "σc1判定式Lbl"
        Me.σc1判定式Lbl.Size = New System.Drawing.Size(37, 20)
        Me.σc1判定式Lbl.TabIndex = 72
        Me.σc1判定式Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'σc1Lbl
        '
        Me.σc1Lbl.BackColor = System.Drawing.SystemColors.Window
        Me.σc1Lbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.σc1Lbl.Location = New System.Drawing.Point(68, 79)
        Me.σc1Lbl.Name = "σc1Lbl"
        Me.σc1Lbl.Size = New System.Drawing.Size(60, 20)
        Me.σc1Lbl.TabIndex = 71
        Me.σc1Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'σc1名Lbl
        '
        Me.σc1名Lbl.AutoSize = True
        Me.σc1名Lbl.Location = New System.Drawing.Point(31, 83)
        Me.σc1名Lbl.Name = "σc1名Lbl"
        Me.σc1名Lbl.Size = New System.Drawing.Size(35, 12)
        Me.σc1名Lbl.TabIndex = 70
        Me.σc1名Lbl.Text = "σc1="
        Me.σc1名Lbl.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '許容応力度条件Lbl
        '
        Me.許容応力度条件Lbl.AutoSize = True
        Me.許容応力度条件Lbl.Location = New System.Drawing.Point(34, 54)
        Me.許容応力度条件Lbl.Name = "許容応力度条件Lbl"
        Me.許容応力度条件Lbl.Size = New System.Drawing.Size(184, 12)
        Me.許容応力度条件Lbl.TabIndex = 69
        Me.許容応力度条件Lbl.Text = "各応力度が許容応力度以下ならＯＫ"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(17, 32)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(75, 12)
        Me.Label76.TabIndex = 68
        Me.Label76.Text = "竪壁の応力度"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Label77)
        Me.GroupBox9.Controls.Add(Me.軸方向力Lbl)
        Me.GroupBox9.Controls.Add(Me.Label81)
        Me.GroupBox9.Controls.Add(Me.Label75)
        Me.GroupBox9.Controls.Add(Me.軸力作用点eLbl)
        Me.GroupBox9.Controls.Add(Me.Label78)
        Me.GroupBox9.Controls.Add(Me.Label79)
        Me.GroupBox9.Controls.Add(Me.応力荷重集計DataGrdVw)
        Me.GroupBox9.Controls.Add(Me.せん断力Lbl)
        Me.GroupBox9.Controls.Add(Me.Label87)
        Me.GroupBox9.Controls.Add(Me.Label84)
        Me.GroupBox9.Controls.Add(Me.曲げモーメントLbl)
        Me.GroupBox9.Controls.Add(Me.Label85)
        Me.GroupBox9.Location = New System.Drawing.Point(20, 15)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(547, 280)
        Me.GroupBox9.TabIndex = 0
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "荷重の集計"
        '
        'Label77
        '
        Me.Label77.BackColor = System.Drawing.SystemColors.Window
        Me.Label77.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label77.Location = New System.Drawing.Point(19, 144)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(170, 20)
        Me.Label77.TabIndex = 30
        Me.Label77.Text = "軸力方向力：N"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '軸方向力Lbl
        '
        Me.軸方向力Lbl.BackColor = System.Drawing.SystemColors.Window
        Me.軸方向力Lbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.軸方向力Lbl.Location = New System.Drawing.Point(204, 144)
        Me.軸方向力Lbl.Name = "軸方向力Lbl"
        Me.軸方向力Lbl.Size = New System.Drawing.Size(70, 20)
        Me.軸方向力Lbl.TabIndex = 31
        Me.軸方向力Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(280, 148)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(13, 12)
        Me.Label81.TabIndex = 32
        Me.Label81.Text = "N"
        '
        'Label75
        '
        Me.Label75.BackColor = System.Drawing.SystemColors.Window
        Me.Label75.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label75.Location = New System.Drawing.Point(19, 177)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(170, 20)
        Me.Label75.TabIndex = 27
        Me.Label75.Text = "軸方向力作用点までの距離：e"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '軸力作用点eLbl
        '
        Me.軸力作用点eLbl.BackColor = System.Drawing.SystemColors.Window
        Me.軸力作用点eLbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.軸力作用点eLbl.Location = New System.Drawing.Point(204, 177)
        Me.軸力作用点eLbl.Name = "軸力作用点eLbl"
        Me.軸力作用点eLbl.Size = New System.Drawing.Size(70, 20)
        Me.軸力作用点eLbl.TabIndex = 28
        Me.軸力作用点eLbl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(280, 181)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(23, 12)
        Me.Label78.TabIndex = 29
        Me.Label78.Text = "mm"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(280, 247)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(13, 12)
        Me.Label79.TabIndex = 26
        Me.Label79.Text = "N"
        '
        '応力荷重集計DataGrdVw
        '
        Me.応力荷重集計DataGrdVw.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.応力荷重集計DataGrdVw.Location = New System.Drawing.Point(19, 26)
        Me.応力荷重集計DataGrdVw.Name = "応力荷重集計DataGrdVw"
        Me.応力荷重集計DataGrdVw.RowTemplate.Height = 21
        Me.応力荷重集計DataGrdVw.Size = New System.Drawing.Size(512, 100)
        Me.応力荷重集計DataGrdVw.TabIndex = 0
        '
        'せん断力Lbl
        '
        Me.せん断力Lbl.BackColor = System.Drawing.SystemColors.Window
        Me.せん断力Lbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.せん断力Lbl.Location = New System.Drawing.Point(204, 243)
        Me.せん断力Lbl.Name = "せん断力Lbl"
        Me.せん断力Lbl.Size = New System.Drawing.Size(70, 20)
        Me.せん断力Lbl.TabIndex = 25
        Me.せん断力Lbl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label87
        '
        Me.Label87.BackColor = System.Drawing.SystemColors.Window
        Me.Label87.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label87.Location = New System.Drawing.Point(19, 210)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(170, 20)
        Me.Label87.TabIndex = 21
        Me.Label87.Text = "曲げモーメント：M"
        Me.Label87.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label84
        '
        Me.Label84.BackColor = System.Drawing.SystemColors.Window
        Me.Label84.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label84.Location = New System.Drawing.Point(19, 243)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(170, 20)
        Me.Label84.TabIndex = 24
        Me.Label84.Text = "せん断力：Sh"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '曲げモーメントLbl
        '
        Me.曲げモーメントLbl.BackColor = System.Drawing.SystemColors.Window
        Me.曲げモーメントLbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.曲げモーメントLbl.Location = New System.Drawing.Point(204, 210)
        Me.曲げモーメントLbl.Name = "曲げモーメントLbl"
        Me.曲げモーメントLbl.Size = New System.Drawing.Size(70, 20)
        Me.曲げモーメントLbl.TabIndex = 22
        Me.曲げモーメントLbl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(280, 214)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(37, 12)
        Me.Label85.TabIndex = 23
        Me.Label85.Text = "N・mm"
        '
        'GroupBox11
        '
        Me.GroupBox11.AutoSize = True
        Me.GroupBox11.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox11.Controls.Add(Me.PictureBox1)
        Me.GroupBox11.Location = New System.Drawing.Point(585, 15)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(440, 580)
        Me.GroupBox11.TabIndex = 2
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "躯体内の応力"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(35, 26)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(369, 535)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.図形描画PictBox)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(1042, 624)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "図形"
        '
        '図形描画PictBox
        '
        Me.図形描画PictBox.BackColor = System.Drawing.SystemColors.Window
        Me.図形描画PictBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.図形描画PictBox.Location = New System.Drawing.Point(15, 17)
        Me.図形描画PictBox.Name = "図形描画PictBox"
        Me.図形描画PictBox.Size = New System.Drawing.Size(1010, 590)
        Me.図形描画PictBox.TabIndex = 0
        Me.図形描画PictBox.TabStop = False
        '
        'メニューバーStrip
        '
        Me.メニューバーStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ファイルMnItm, Me.作成MnItm, Me.ヘルプToolStripMenuItem})
        Me.メニューバーStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.メニューバーStrip.Location = New System.Drawing.Point(0, 0)
        Me.メニューバーStrip.Name = "メニューバーStrip"
        Me.メニューバーStrip.Size = New System.Drawing.Size(1074, 26)
        Me.メニューバーStrip.TabIndex = 1
        Me.メニューバーStrip.Text = "MenuStrip1"
        '
        'ファイルMnItm
        '
        Me.ファイルMnItm.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.新規ToolStripMenuItem1, Me.ToolStripSeparator2, Me.開くToolStripMenuItem1, Me.保存ToolStripMenuItem1, Me.別名保存ToolStripMenuItem1, Me.ToolStripSeparator1, Me.印刷設定ToolStripMenuItem1, Me.印刷プレビューToolStripMenuItem1, Me.印刷ToolStripMenuItem1, Me.ToolStripSeparator3, Me.終了ToolStripMenuItem})
        Me.ファイルMnItm.Name = "ファイルMnItm"
        Me.ファイルMnItm.Size = New System.Drawing.Size(68, 22)
        Me.ファイルMnItm.Text = "ファイル"
        '
        '新規ToolStripMenuItem1
        '
        Me.新規ToolStripMenuItem1.Name = "新規ToolStripMenuItem1"
        Me.新規ToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.新規ToolStripMenuItem1.Size = New System.Drawing.Size(160, 22)
        Me.新規ToolStripMenuItem1.Text = "新規"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(157, 6)
        '
        '開くToolStripMenuItem1
        '
        Me.開くToolStripMenuItem1.Name = "開くToolStripMenuItem1"
        Me.開くToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.開くToolStripMenuItem1.Size = New System.Drawing.Size(160, 22)
        Me.開くToolStripMenuItem1.Text = "開く"
        '
        '保存ToolStripMenuItem1
        '
        Me.保存ToolStripMenuItem1.Name = "保存ToolStripMenuItem1"
        Me.保存ToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.保存ToolStripMenuItem1.Size = New System.Drawing.Size(160, 22)
        Me.保存ToolStripMenuItem1.Text = "保存"
        '
        '別名保存ToolStripMenuItem1
        '
        Me.別名保存ToolStripMenuItem1.Name = "別名保存ToolStripMenuItem1"
        Me.別名保存ToolStripMenuItem1.Size = New System.Drawing.Size(160, 22)
        Me.別名保存ToolStripMenuItem1.Text = "別名で保存"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(157, 6)
        '
        '印刷設定ToolStripMenuItem1
        '
        Me.印刷設定ToolStripMenuItem1.Name = "印刷設定ToolStripMenuItem1"
        Me.印刷設定ToolStripMenuItem1.Size = New System.Drawing.Size(160, 22)
        Me.印刷設定ToolStripMenuItem1.Text = "印刷設定"
        '
        '印刷プレビューToolStripMenuItem1
        '
        Me.印刷プレビューToolStripMenuItem1.Name = "印刷プレビューToolStripMenuItem1"
        Me.印刷プレビューToolStripMenuItem1.Size = New System.Drawing.Size(160, 22)
        Me.印刷プレビューToolStripMenuItem1.Text = "印刷プレビュー"
        '
        '印刷ToolStripMenuItem1
        '
        Me.印刷ToolStripMenuItem1.Name = "印刷ToolStripMenuItem1"
        Me.印刷ToolStripMenuItem1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.印刷ToolStripMenuItem1.Size = New System.Drawing.Size(160, 22)
        Me.印刷ToolStripMenuItem1.Text = "印刷"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(157, 6)
        '
        '終了ToolStripMenuItem
        '
        Me.終了ToolStripMenuItem.Name = "終了ToolStripMenuItem"
        Me.終了ToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.終了ToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.終了ToolStripMenuItem.Text = "終了 "
        '
        '作成MnItm
        '
        Me.作成MnItm.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.計算開始ToolStripMenuItem})
        Me.作成MnItm.Name = "作成MnItm"
        Me.作成MnItm.Size = New System.Drawing.Size(44, 22)
        Me.作成MnItm.Text = "作成"
        '
        '計算開始ToolStripMenuItem
        '
        Me.計算開始ToolStripMenuItem.Name = "計算開始ToolStripMenuItem"
        Me.計算開始ToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.計算開始ToolStripMenuItem.Text = "計算開始"
        '
        'ヘルプToolStripMenuItem
        '
        Me.ヘルプToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.バージョン情報ToolStripMenuItem})
        Me.ヘルプToolStripMenuItem.Name = "ヘルプToolStripMenuItem"
        Me.ヘルプToolStripMenuItem.Size = New System.Drawing.Size(56, 22)
        Me.ヘルプToolStripMenuItem.Text = "ヘルプ"
        '
        'バージョン情報ToolStripMenuItem
        '
        Me.バージョン情報ToolStripMenuItem.Name = "バージョン情報ToolStripMenuItem"
        Me.バージョン情報ToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.バージョン情報ToolStripMenuItem.Text = "バージョン情報"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.新規ToolStripButton1, Me.ToolStripButton1, Me.開くToolStrpBtn, Me.保存ToolStrpBtn, Me.ToolStripSeparator6, Me.印刷プレビューToolStripButton1, Me.印刷ToolStripButton1, Me.ToolStripSeparator4, Me.終了ToolStrpBtn, Me.ToolStripSeparator5, Me.計算ToolStripButton1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 26)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1074, 25)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        '新規ToolStripButton1
        '
        Me.新規ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.新規ToolStripButton1.Image = CType(resources.GetObject("新規ToolStripButton1.Image"), System.Drawing.Image)
        Me.新規ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.新規ToolStripButton1.Name = "新規ToolStripButton1"
        Me.新規ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.新規ToolStripButton1.Tag = ""
        Me.新規ToolStripButton1.Text = "新規作成"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(6, 25)
        '
        '開くToolStrpBtn
        '
        Me.開くToolStrpBtn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.開くToolStrpBtn.Image = CType(resources.GetObject("開くToolStrpBtn.Image"), System.Drawing.Image)
        Me.開くToolStrpBtn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.開くToolStrpBtn.Name = "開くToolStrpBtn"
        Me.開くToolStrpBtn.Size = New System.Drawing.Size(23, 22)
        Me.開くToolStrpBtn.Text = "開く"
        '
        '保存ToolStrpBtn
        '
        Me.保存ToolStrpBtn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.保存ToolStrpBtn.Image = CType(resources.GetObject("保存ToolStrpBtn.Image"), System.Drawing.Image)
        Me.保存ToolStrpBtn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.保存ToolStrpBtn.Name = "保存ToolStrpBtn"
        Me.保存ToolStrpBtn.Size = New System.Drawing.Size(23, 22)
        Me.保存ToolStrpBtn.Text = "保存"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        '印刷プレビューToolStripButton1
        '
        Me.印刷プレビューToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.印刷プレビューToolStripButton1.Image = CType(resources.GetObject("印刷プレビューToolStripButton1.Image"), System.Drawing.Image)
        Me.印刷プレビューToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.印刷プレビューToolStripButton1.Name = "印刷プレビューToolStripButton1"
        Me.印刷プレビューToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.印刷プレビューToolStripButton1.Text = "印刷プレビュー"
        '
        '印刷ToolStripButton1
        '
        Me.印刷ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.印刷ToolStripButton1.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.印刷ToolStripButton1.Image = CType(resources.GetObject("印刷ToolStripButton1.Image"), System.Drawing.Image)
        Me.印刷ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.印刷ToolStripButton1.Name = "印刷ToolStripButton1"
        Me.印刷ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.印刷ToolStripButton1.Text = "印刷"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        '終了ToolStrpBtn
        '
        Me.終了ToolStrpBtn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.終了ToolStrpBtn.Image = CType(resources.GetObject("終了ToolStrpBtn.Image"), System.Drawing.Image)
        Me.終了ToolStrpBtn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.終了ToolStrpBtn.Name = "終了ToolStrpBtn"
        Me.終了ToolStrpBtn.Size = New System.Drawing.Size(23, 22)
        Me.終了ToolStrpBtn.Text = "終了"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        '計算ToolStripButton1
        '
        Me.計算ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.計算ToolStripButton1.Image = CType(resources.GetObject("計算ToolStripButton1.Image"), System.Drawing.Image)
        Me.計算ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.計算ToolStripButton1.Name = "計算ToolStripButton1"
        Me.計算ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.計算ToolStripButton1.Text = "計算開始"
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.SystemColors.Window
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label57.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label57.Location = New System.Drawing.Point(14, 68)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(110, 19)
        Me.Label57.TabIndex = 3
        Me.Label57.Text = "擁壁名称"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        '擁壁名TxtBox
        '
        Me.擁壁名TxtBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.擁壁名TxtBox.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.擁壁名TxtBox.Location = New System.Drawing.Point(145, 69)
        Me.擁壁名TxtBox.Name = "擁壁名TxtBox"
        Me.擁壁名TxtBox.Size = New System.Drawing.Size(500, 19)
        Me.擁壁名TxtBox.TabIndex = 0
        '
        'ToolTip1
        '
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(3, 15)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape21})
        Me.ShapeContainer2.Size = New System.Drawing.Size(644, 562)
        Me.ShapeContainer2.TabIndex = 42
        Me.ShapeContainer2.TabStop = False
        '
        'LineShape21
        '
        Me.LineShape21.Name = "LineShape21"
        Me.LineShape21.X1 = 227
        Me.LineShape21.X2 = 272
        Me.LineShape21.Y1 = 186
        Me.LineShape21.Y2 = 189
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1074, 762)
        Me.Controls.Add(Me.擁壁名TxtBox)
        Me.Controls.Add(Me.Label57)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.条件TabCtr)
        Me.Controls.Add(Me.メニューバーStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.メニューバーStrip
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "重力式擁壁安定計算"
        Me.条件TabCtr.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.盛NNumUpDwn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.前ＮNumUpDwn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.荷重集計DataGrdVw, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.土圧解析DataGrdVw, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        CType(Me.応力荷重集計DataGrdVw, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        CType(Me.図形描画PictBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.メニューバーStrip.ResumeLayout(False)
        Me.メニューバーStrip.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents LineShape21 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape22 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape23 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape24 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape25 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape26 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape27 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape28 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape29 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape30 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape31 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape32 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape33 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape34 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape35 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape39 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents ShapeContainer3 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents バージョン情報ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ヘルプToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 印刷ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents 印刷プレビューToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents 計算ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents 条件TabCtr As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents メニューバーStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents ファイルMnItm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 終了ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents 終了ToolStrpBtn As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape6 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape5 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents 底幅TxtBox As System.Windows.Forms.TextBox
    Friend WithEvents LineShape9 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape8 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape7 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents 壁高TxtBox As System.Windows.Forms.TextBox
    Friend WithEvents LineShape11 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape10 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape14 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape13 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape12 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents 盛NNumUpDwn As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents 前ＮNumUpDwn As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents 載荷3TxtBox As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents 盛高TxtBox As System.Windows.Forms.TextBox
    Friend WithEvents 天幅TxtBox As System.Windows.Forms.TextBox
    Friend WithEvents LineShape17 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape16 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape15 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents 背ＮLbl As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents 土質名TxtBox As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents 土種別CmbBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents 開くToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 保存ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 保存ToolStrpBtn As System.Windows.Forms.ToolStripButton
    Friend WithEvents γTxtBox As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents φTxtBox As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents ＣTxtBox As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ｑａTxtBox As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents 地土質名TxtBox As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents 地土種別CmbBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents μTxtBox As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ＣbTxtBox As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents γｃTxtBox As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents 作成MnItm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 計算開始ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents 土圧解析DataGrdVw As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents PahLbl As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents PavLbl As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents PamaxLbl As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents ωamaxLbl As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents 躯体重心XcLbl As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents 躯体重量Lbl As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents 荷重集計DataGrdVw As System.Windows.Forms.DataGridView
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents 偏心量Lbl As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents 合力作用位置Lbl As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents 図形描画PictBox As System.Windows.Forms.PictureBox
    Friend WithEvents 別名保存ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 新規ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 印刷プレビューToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents 印刷設定ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 印刷ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 新規ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 開くToolStrpBtn As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LineShape38 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape37 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape36 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents 応力荷重集計DataGrdVw As System.Windows.Forms.DataGridView
    Friend WithEvents せん断力Lbl As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents 曲げモーメントLbl As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents 支持許容式q2Lbl As System.Windows.Forms.Label
    Friend WithEvents 反力許容値q2Lbl As System.Windows.Forms.Label
    Friend WithEvents 反力q2判定式Lbl As System.Windows.Forms.Label
    Friend WithEvents 反力q2Lbl As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents 反力判定Lbl As System.Windows.Forms.Label
    Friend WithEvents 支持許容式q1Lbl As System.Windows.Forms.Label
    Friend WithEvents 反力許容値q1Lbl As System.Windows.Forms.Label
    Friend WithEvents 反力q1判定式Lbl As System.Windows.Forms.Label
    Friend WithEvents 反力q1Lbl As System.Windows.Forms.Label
    Friend WithEvents 支持力条件Lbl As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents 滑動判定Lbl As System.Windows.Forms.Label
    Friend WithEvents 滑動許容値Lbl As System.Windows.Forms.Label
    Friend WithEvents 滑動判定式Lbl As System.Windows.Forms.Label
    Friend WithEvents 滑動安全率Lbl As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents 滑動条件Lbl As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents 転倒判定Lbl As System.Windows.Forms.Label
    Friend WithEvents 転倒条件Lbl As System.Windows.Forms.Label
    Friend WithEvents 転倒許容式Lbl As System.Windows.Forms.Label
    Friend WithEvents 転倒許容値Lbl As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents 転倒判定式Lbl As System.Windows.Forms.Label
    Friend WithEvents 偏心判定eLbl As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents τa名Lbl As System.Windows.Forms.Label
    Friend WithEvents σc2a名Lbl As System.Windows.Forms.Label
    Friend WithEvents σc1a名Lbl As System.Windows.Forms.Label
    Friend WithEvents σc2判定Lbl As System.Windows.Forms.Label
    Friend WithEvents σc2aLbl As System.Windows.Forms.Label
    Friend WithEvents σc2判定式Lbl As System.Windows.Forms.Label
    Friend WithEvents σc2Lbl As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents τm判定Lbl As System.Windows.Forms.Label
    Friend WithEvents τaLbl As System.Windows.Forms.Label
    Friend WithEvents τm判定式Lbl As System.Windows.Forms.Label
    Friend WithEvents τmLbl As System.Windows.Forms.Label
    Friend WithEvents σc2名Lbl As System.Windows.Forms.Label
    Friend WithEvents σc1判定Lbl As System.Windows.Forms.Label
    Friend WithEvents σc1aLbl As System.Windows.Forms.Label
    Friend WithEvents σc1判定式Lbl As System.Windows.Forms.Label
    Friend WithEvents σc1Lbl As System.Windows.Forms.Label
    Friend WithEvents σc1名Lbl As System.Windows.Forms.Label
    Friend WithEvents 許容応力度条件Lbl As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents 軸方向力Lbl As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents 軸力作用点eLbl As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    ''' <summary>
    ''' WithEvents lets handlers anywhere in this partial class bind to these controls with
    ''' Handles clauses, so renaming a field breaks those clauses.
    ''' </summary>
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label97 As System.Windows.Forms.Label
End Class
