Namespace JBK_PC
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTKList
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTKList))
        Dim DataGridViewCellStyle_10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle_11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle_12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Pic_gmh00 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Bt_gm1 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Bt_Rvs = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Bt_gm0 = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Op_gm1 = New System.Windows.Forms.RadioButton()
        Me.Op_gm0 = New System.Windows.Forms.RadioButton()
        Me.Cmb_gm001 = New System.Windows.Forms.ComboBox()
        Me.Txt_gm002 = New System.Windows.Forms.TextBox()
        Me.Txt_gm001 = New System.Windows.Forms.TextBox()
        Me.Txt_gm000 = New System.Windows.Forms.TextBox()
        Me.Cmb_gm000 = New System.Windows.Forms.ComboBox()
        Me.Bt_Read1 = New System.Windows.Forms.Button()
        Me.Bt_Save1 = New System.Windows.Forms.Button()
        Me.Bt_Cancel1 = New System.Windows.Forms.Button()
        Me.Bt_OK1 = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Tab_C001 = New System.Windows.Forms.TabControl()
        Me.Tab_P000 = New System.Windows.Forms.TabPage()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Txt_gm013 = New System.Windows.Forms.TextBox()
        Me.Txt_gm012 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Txt_gm011 = New System.Windows.Forms.TextBox()
        Me.Txt_gm010 = New System.Windows.Forms.TextBox()
        Me.Pic_gmp00 = New System.Windows.Forms.PictureBox()
        Me.Bt_OK0 = New System.Windows.Forms.Button()
        Me.Bt_Cancel0 = New System.Windows.Forms.Button()
        Me.Bt_Save0 = New System.Windows.Forms.Button()
        Me.Bt_Read0 = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Bt_RvsPC = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Txt_gm005 = New System.Windows.Forms.TextBox()
        Me.Txt_gm004 = New System.Windows.Forms.TextBox()
        Me.Txt_gm003 = New System.Windows.Forms.TextBox()
        Me.GridofTKLpc00 = New JBK_PC.AEC_GRID()
        Me.GridofTKLpc01 = New JBK_PC.AEC_GRID()
        Me.Pic_gmp01 = New System.Windows.Forms.PictureBox()
        Me.Tab_P001 = New System.Windows.Forms.TabPage()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Txt_gm009 = New System.Windows.Forms.TextBox()
        Me.Txt_gm008 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Txt_gm007 = New System.Windows.Forms.TextBox()
        Me.Txt_gm006 = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Op_gm004 = New System.Windows.Forms.RadioButton()
        Me.Op_gm003 = New System.Windows.Forms.RadioButton()
        Me.Op_gm002 = New System.Windows.Forms.RadioButton()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Op_gm001 = New System.Windows.Forms.RadioButton()
        Me.Op_gm000 = New System.Windows.Forms.RadioButton()
        Me.Chk_gm00 = New System.Windows.Forms.CheckBox()
        Me.Pic_gme03 = New System.Windows.Forms.PictureBox()
        Me.Pic_gme02 = New System.Windows.Forms.PictureBox()
        Me.Pic_gme01 = New System.Windows.Forms.PictureBox()
        Me.GridofTKLst = New JBK_PC.AEC_GRID()
        Me.Pic_gme00 = New System.Windows.Forms.PictureBox()
        Me.Pic_gme04 = New System.Windows.Forms.PictureBox()
        CType(Me.Pic_gmh00, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Tab_C001.SuspendLayout()
        Me.Tab_P000.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.Pic_gmp00, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.GridofTKLpc00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridofTKLpc01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_gmp01, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_P001.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.Pic_gme03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_gme02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_gme01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridofTKLst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_gme00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_gme04, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Pic_gmh00
        '
        Me.Pic_gmh00.BackColor = System.Drawing.Color.Black
        Me.Pic_gmh00.Location = New System.Drawing.Point(40, 16)
        Me.Pic_gmh00.Name = "Pic_gmh00"
        Me.Pic_gmh00.Size = New System.Drawing.Size(695, 288)
        Me.Pic_gmh00.TabIndex = 0
        Me.Pic_gmh00.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Bt_gm1)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Bt_Rvs)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Bt_gm0)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.Cmb_gm001)
        Me.GroupBox1.Controls.Add(Me.Txt_gm002)
        Me.GroupBox1.Controls.Add(Me.Txt_gm001)
        Me.GroupBox1.Controls.Add(Me.Txt_gm000)
        Me.GroupBox1.Controls.Add(Me.Cmb_gm000)
        Me.GroupBox1.Location = New System.Drawing.Point(485, 307)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(250, 107)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'Bt_gm1
        '
        Me.Bt_gm1.Location = New System.Drawing.Point(207, 35)
        Me.Bt_gm1.Name = "Bt_gm1"
        Me.Bt_gm1.Size = New System.Drawing.Size(27, 21)
        Me.Bt_gm1.TabIndex = 3
        Me.Bt_gm1.Text = ">"
        Me.Bt_gm1.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(6, 34)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 26)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "荷重方向"
        '
        'Bt_Rvs
        '
        Me.Bt_Rvs.Location = New System.Drawing.Point(16, 59)
        Me.Bt_Rvs.Name = "Bt_Rvs"
        Me.Bt_Rvs.Size = New System.Drawing.Size(90, 42)
        Me.Bt_Rvs.TabIndex = 4
        Me.Bt_Rvs.Text = "左右反転"
        Me.Bt_Rvs.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(112, 83)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 12)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "全長(m)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(112, 62)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 12)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "全幅(m)"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 150)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "系列"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "名称"
        '
        'Bt_gm0
        '
        Me.Bt_gm0.Location = New System.Drawing.Point(181, 35)
        Me.Bt_gm0.Name = "Bt_gm0"
        Me.Bt_gm0.Size = New System.Drawing.Size(27, 21)
        Me.Bt_gm0.TabIndex = 2
        Me.Bt_gm0.Text = "<"
        Me.Bt_gm0.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Op_gm1)
        Me.GroupBox2.Controls.Add(Me.Op_gm0)
        Me.GroupBox2.Location = New System.Drawing.Point(49, 174)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(129, 71)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "検討条件"
        '
        'Op_gm1
        '
        Me.Op_gm1.AutoSize = True
        Me.Op_gm1.Location = New System.Drawing.Point(15, 40)
        Me.Op_gm1.Name = "Op_gm1"
        Me.Op_gm1.Size = New System.Drawing.Size(67, 16)
        Me.Op_gm1.TabIndex = 1
        Me.Op_gm1.TabStop = True
        Me.Op_gm1.Text = "地 震 時"
        Me.Op_gm1.UseVisualStyleBackColor = True
        '
        'Op_gm0
        '
        Me.Op_gm0.AutoSize = True
        Me.Op_gm0.Location = New System.Drawing.Point(15, 18)
        Me.Op_gm0.Name = "Op_gm0"
        Me.Op_gm0.Size = New System.Drawing.Size(71, 16)
        Me.Op_gm0.TabIndex = 0
        Me.Op_gm0.TabStop = True
        Me.Op_gm0.Text = "永続状態"
        Me.Op_gm0.UseVisualStyleBackColor = True
        '
        'Cmb_gm001
        '
        Me.Cmb_gm001.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_gm001.FormattingEnabled = True
        Me.Cmb_gm001.Location = New System.Drawing.Point(38, 35)
        Me.Cmb_gm001.Name = "Cmb_gm001"
        Me.Cmb_gm001.Size = New System.Drawing.Size(140, 20)
        Me.Cmb_gm001.TabIndex = 1
        '
        'Txt_gm002
        '
        Me.Txt_gm002.Location = New System.Drawing.Point(164, 80)
        Me.Txt_gm002.Name = "Txt_gm002"
        Me.Txt_gm002.Size = New System.Drawing.Size(70, 19)
        Me.Txt_gm002.TabIndex = 6
        '
        'Txt_gm001
        '
        Me.Txt_gm001.Location = New System.Drawing.Point(164, 59)
        Me.Txt_gm001.Name = "Txt_gm001"
        Me.Txt_gm001.Size = New System.Drawing.Size(70, 19)
        Me.Txt_gm001.TabIndex = 5
        '
        'Txt_gm000
        '
        Me.Txt_gm000.Location = New System.Drawing.Point(38, 12)
        Me.Txt_gm000.Name = "Txt_gm000"
        Me.Txt_gm000.Size = New System.Drawing.Size(196, 19)
        Me.Txt_gm000.TabIndex = 0
        '
        'Cmb_gm000
        '
        Me.Cmb_gm000.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_gm000.FormattingEnabled = True
        Me.Cmb_gm000.Location = New System.Drawing.Point(38, 147)
        Me.Cmb_gm000.Name = "Cmb_gm000"
        Me.Cmb_gm000.Size = New System.Drawing.Size(196, 20)
        Me.Cmb_gm000.TabIndex = 0
        '
        'Bt_Read1
        '
        Me.Bt_Read1.Location = New System.Drawing.Point(387, 508)
        Me.Bt_Read1.Name = "Bt_Read1"
        Me.Bt_Read1.Size = New System.Drawing.Size(97, 24)
        Me.Bt_Read1.TabIndex = 3
        Me.Bt_Read1.Text = "荷重データ読込"
        Me.Bt_Read1.UseVisualStyleBackColor = True
        '
        'Bt_Save1
        '
        Me.Bt_Save1.Location = New System.Drawing.Point(485, 508)
        Me.Bt_Save1.Name = "Bt_Save1"
        Me.Bt_Save1.Size = New System.Drawing.Size(97, 24)
        Me.Bt_Save1.TabIndex = 4
        Me.Bt_Save1.Text = "荷重データ書込"
        Me.Bt_Save1.UseVisualStyleBackColor = True
        '
        'Bt_Cancel1
        '
        Me.Bt_Cancel1.Location = New System.Drawing.Point(682, 508)
        Me.Bt_Cancel1.Name = "Bt_Cancel1"
        Me.Bt_Cancel1.Size = New System.Drawing.Size(97, 24)
        Me.Bt_Cancel1.TabIndex = 6
        Me.Bt_Cancel1.Text = "キャンセル"
        Me.Bt_Cancel1.UseVisualStyleBackColor = True
        '
        'Bt_OK1
        '
        Me.Bt_OK1.Location = New System.Drawing.Point(584, 508)
        Me.Bt_OK1.Name = "Bt_OK1"
        Me.Bt_OK1.Size = New System.Drawing.Size(97, 24)
        Me.Bt_OK1.TabIndex = 5
        Me.Bt_OK1.Text = "OK"
        Me.Bt_OK1.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Tab_C001
        '
        Me.Tab_C001.Controls.Add(Me.Tab_P000)
        Me.Tab_C001.Controls.Add(Me.Tab_P001)
        Me.Tab_C001.ItemSize = New System.Drawing.Size(155, 20)
        Me.Tab_C001.Location = New System.Drawing.Point(0, 2)
        Me.Tab_C001.Multiline = True
        Me.Tab_C001.Name = "Tab_C001"
        Me.Tab_C001.SelectedIndex = 0
        Me.Tab_C001.Size = New System.Drawing.Size(791, 564)
        Me.Tab_C001.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.Tab_C001.TabIndex = 12
        '
        'Tab_P000
        '
        Me.Tab_P000.Controls.Add(Me.GroupBox8)
        Me.Tab_P000.Controls.Add(Me.Pic_gmp00)
        Me.Tab_P000.Controls.Add(Me.Bt_OK0)
        Me.Tab_P000.Controls.Add(Me.Bt_Cancel0)
        Me.Tab_P000.Controls.Add(Me.Bt_Save0)
        Me.Tab_P000.Controls.Add(Me.Bt_Read0)
        Me.Tab_P000.Controls.Add(Me.GroupBox3)
        Me.Tab_P000.Controls.Add(Me.GridofTKLpc00)
        Me.Tab_P000.Controls.Add(Me.GridofTKLpc01)
        Me.Tab_P000.Controls.Add(Me.Pic_gmp01)
        Me.Tab_P000.Location = New System.Drawing.Point(4, 24)
        Me.Tab_P000.Name = "Tab_P000"
        Me.Tab_P000.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_P000.Size = New System.Drawing.Size(783, 536)
        Me.Tab_P000.TabIndex = 0
        Me.Tab_P000.Text = "主桁"
        Me.Tab_P000.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label11)
        Me.GroupBox8.Controls.Add(Me.Label12)
        Me.GroupBox8.Controls.Add(Me.Txt_gm013)
        Me.GroupBox8.Controls.Add(Me.Txt_gm012)
        Me.GroupBox8.Controls.Add(Me.Label15)
        Me.GroupBox8.Controls.Add(Me.Label16)
        Me.GroupBox8.Controls.Add(Me.Txt_gm011)
        Me.GroupBox8.Controls.Add(Me.Txt_gm010)
        Me.GroupBox8.Location = New System.Drawing.Point(485, 420)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(250, 76)
        Me.GroupBox8.TabIndex = 13
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "載荷台数"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(171, 12)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 12)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "検討方向"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(96, 11)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(65, 12)
        Me.Label12.TabIndex = 19
        Me.Label12.Text = "載荷幅方向"
        '
        'Txt_gm013
        '
        Me.Txt_gm013.Location = New System.Drawing.Point(164, 48)
        Me.Txt_gm013.Name = "Txt_gm013"
        Me.Txt_gm013.Size = New System.Drawing.Size(70, 19)
        Me.Txt_gm013.TabIndex = 18
        '
        'Txt_gm012
        '
        Me.Txt_gm012.Location = New System.Drawing.Point(164, 27)
        Me.Txt_gm012.Name = "Txt_gm012"
        Me.Txt_gm012.Size = New System.Drawing.Size(70, 19)
        Me.Txt_gm012.TabIndex = 17
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(11, 51)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(73, 12)
        Me.Label15.TabIndex = 16
        Me.Label15.Text = "全長方向(台)"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(11, 30)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(73, 12)
        Me.Label16.TabIndex = 15
        Me.Label16.Text = "全幅方向(台)"
        '
        'Txt_gm011
        '
        Me.Txt_gm011.Location = New System.Drawing.Point(93, 48)
        Me.Txt_gm011.Name = "Txt_gm011"
        Me.Txt_gm011.Size = New System.Drawing.Size(70, 19)
        Me.Txt_gm011.TabIndex = 14
        '
        'Txt_gm010
        '
        Me.Txt_gm010.Location = New System.Drawing.Point(93, 27)
        Me.Txt_gm010.Name = "Txt_gm010"
        Me.Txt_gm010.Size = New System.Drawing.Size(70, 19)
        Me.Txt_gm010.TabIndex = 13
        '
        'Pic_gmp00
        '
        Me.Pic_gmp00.BackColor = System.Drawing.Color.Black
        Me.Pic_gmp00.Location = New System.Drawing.Point(40, 16)
        Me.Pic_gmp00.Name = "Pic_gmp00"
        Me.Pic_gmp00.Size = New System.Drawing.Size(218, 288)
        Me.Pic_gmp00.TabIndex = 7
        Me.Pic_gmp00.TabStop = False
        '
        'Bt_OK0
        '
        Me.Bt_OK0.Location = New System.Drawing.Point(584, 508)
        Me.Bt_OK0.Name = "Bt_OK0"
        Me.Bt_OK0.Size = New System.Drawing.Size(97, 24)
        Me.Bt_OK0.TabIndex = 5
        Me.Bt_OK0.Text = "OK"
        Me.Bt_OK0.UseVisualStyleBackColor = True
        '
        'Bt_Cancel0
        '
        Me.Bt_Cancel0.Location = New System.Drawing.Point(682, 508)
        Me.Bt_Cancel0.Name = "Bt_Cancel0"
        Me.Bt_Cancel0.Size = New System.Drawing.Size(97, 24)
        Me.Bt_Cancel0.TabIndex = 6
        Me.Bt_Cancel0.Text = "キャンセル"
        Me.Bt_Cancel0.UseVisualStyleBackColor = True
        '
        'Bt_Save0
        '
        Me.Bt_Save0.Location = New System.Drawing.Point(485, 508)
        Me.Bt_Save0.Name = "Bt_Save0"
        Me.Bt_Save0.Size = New System.Drawing.Size(97, 24)
        Me.Bt_Save0.TabIndex = 4
        Me.Bt_Save0.Text = "荷重データ書込"
        Me.Bt_Save0.UseVisualStyleBackColor = True
        '
        'Bt_Read0
        '
        Me.Bt_Read0.Location = New System.Drawing.Point(387, 508)
        Me.Bt_Read0.Name = "Bt_Read0"
        Me.Bt_Read0.Size = New System.Drawing.Size(97, 24)
        Me.Bt_Read0.TabIndex = 3
        Me.Bt_Read0.Text = "荷重データ読込"
        Me.Bt_Read0.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Bt_RvsPC)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Txt_gm005)
        Me.GroupBox3.Controls.Add(Me.Txt_gm004)
        Me.GroupBox3.Controls.Add(Me.Txt_gm003)
        Me.GroupBox3.Location = New System.Drawing.Point(485, 307)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(250, 107)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        '
        'Bt_RvsPC
        '
        Me.Bt_RvsPC.Location = New System.Drawing.Point(16, 59)
        Me.Bt_RvsPC.Name = "Bt_RvsPC"
        Me.Bt_RvsPC.Size = New System.Drawing.Size(90, 42)
        Me.Bt_RvsPC.TabIndex = 1
        Me.Bt_RvsPC.Text = " 　左右反転　   （側面方向）"
        Me.Bt_RvsPC.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(112, 83)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 12)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "全長(m)"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(112, 62)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(46, 12)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "全幅(m)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 15)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(29, 12)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "名称"
        '
        'Txt_gm005
        '
        Me.Txt_gm005.Location = New System.Drawing.Point(164, 80)
        Me.Txt_gm005.Name = "Txt_gm005"
        Me.Txt_gm005.Size = New System.Drawing.Size(70, 19)
        Me.Txt_gm005.TabIndex = 3
        '
        'Txt_gm004
        '
        Me.Txt_gm004.Location = New System.Drawing.Point(164, 59)
        Me.Txt_gm004.Name = "Txt_gm004"
        Me.Txt_gm004.Size = New System.Drawing.Size(70, 19)
        Me.Txt_gm004.TabIndex = 2
        '
        'Txt_gm003
        '
        Me.Txt_gm003.Location = New System.Drawing.Point(38, 12)
        Me.Txt_gm003.Name = "Txt_gm003"
        Me.Txt_gm003.Size = New System.Drawing.Size(196, 19)
        Me.Txt_gm003.TabIndex = 0
        '
        'GridofTKLpc00
        '
        Me.GridofTKLpc00.AEC_Cell_EditFlg = True
        Me.GridofTKLpc00.AEC_CellBackColorNotEdit = System.Drawing.Color.LightGray
        Me.GridofTKLpc00.AEC_CellColorCheckOn = System.Drawing.Color.LightGreen
        Me.GridofTKLpc00.AEC_CellForeColorNotEdit = System.Drawing.Color.Black
        Me.GridofTKLpc00.AEC_CellPst_ReadOnlyFlg = False
        Me.GridofTKLpc00.AEC_EnterFlg = False
        Me.GridofTKLpc00.AEC_GridName = ""
        Me.GridofTKLpc00.AEC_Gyo_CFlg = False
        Me.GridofTKLpc00.AEC_Gyo_Nmax = CType(0, Short)
        Me.GridofTKLpc00.AEC_HelpMsgCtl = Nothing
        Me.GridofTKLpc00.AEC_HelpMsgFlag = False
        Me.GridofTKLpc00.AEC_KeyCmdDelFlg = False
        Me.GridofTKLpc00.AEC_LineMenuFlag = False
        Me.GridofTKLpc00.AEC_LineNoFlag = False
        Me.GridofTKLpc00.AEC_RowCount = CType(0, Short)
        Me.GridofTKLpc00.AEC_SelectCellColor_Flg = False
        Me.GridofTKLpc00.AllowUserToAddRows = False
        Me.GridofTKLpc00.AllowUserToDeleteRows = False
        Me.GridofTKLpc00.AllowUserToResizeColumns = False
        Me.GridofTKLpc00.AllowUserToResizeRows = False
        Me.GridofTKLpc00.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofTKLpc00.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.GridofTKLpc00.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridofTKLpc00.DefaultCellStyle = DataGridViewCellStyle2
        Me.GridofTKLpc00.Location = New System.Drawing.Point(40, 313)
        Me.GridofTKLpc00.Name = "GridofTKLpc00"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofTKLpc00.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.GridofTKLpc00.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridofTKLpc00.RowTemplate.Height = 18
        Me.GridofTKLpc00.ShowCellToolTips = False
        Me.GridofTKLpc00.Size = New System.Drawing.Size(136, 198)
        Me.GridofTKLpc00.TabIndex = 0
        '
        'GridofTKLpc01
        '
        Me.GridofTKLpc01.AEC_Cell_EditFlg = True
        Me.GridofTKLpc01.AEC_CellBackColorNotEdit = System.Drawing.Color.LightGray
        Me.GridofTKLpc01.AEC_CellColorCheckOn = System.Drawing.Color.LightGreen
        Me.GridofTKLpc01.AEC_CellForeColorNotEdit = System.Drawing.Color.Black
        Me.GridofTKLpc01.AEC_CellPst_ReadOnlyFlg = False
        Me.GridofTKLpc01.AEC_EnterFlg = False
        Me.GridofTKLpc01.AEC_GridName = ""
        Me.GridofTKLpc01.AEC_Gyo_CFlg = False
        Me.GridofTKLpc01.AEC_Gyo_Nmax = CType(0, Short)
        Me.GridofTKLpc01.AEC_HelpMsgCtl = Nothing
        Me.GridofTKLpc01.AEC_HelpMsgFlag = False
        Me.GridofTKLpc01.AEC_KeyCmdDelFlg = False
        Me.GridofTKLpc01.AEC_LineMenuFlag = False
        Me.GridofTKLpc01.AEC_LineNoFlag = False
        Me.GridofTKLpc01.AEC_RowCount = CType(0, Short)
        Me.GridofTKLpc01.AEC_SelectCellColor_Flg = False
        Me.GridofTKLpc01.AllowUserToAddRows = False
        Me.GridofTKLpc01.AllowUserToDeleteRows = False
        Me.GridofTKLpc01.AllowUserToResizeColumns = False
        Me.GridofTKLpc01.AllowUserToResizeRows = False
        Me.GridofTKLpc01.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofTKLpc01.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.GridofTKLpc01.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridofTKLpc01.DefaultCellStyle = DataGridViewCellStyle5
        Me.GridofTKLpc01.Location = New System.Drawing.Point(182, 313)
        Me.GridofTKLpc01.Name = "GridofTKLpc01"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofTKLpc01.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.GridofTKLpc01.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridofTKLpc01.RowTemplate.Height = 18
        Me.GridofTKLpc01.ShowCellToolTips = False
        Me.GridofTKLpc01.Size = New System.Drawing.Size(204, 198)
        Me.GridofTKLpc01.TabIndex = 1
        '
        'Pic_gmp01
        '
        Me.Pic_gmp01.BackColor = System.Drawing.Color.Black
        Me.Pic_gmp01.Location = New System.Drawing.Point(264, 16)
        Me.Pic_gmp01.Name = "Pic_gmp01"
        Me.Pic_gmp01.Size = New System.Drawing.Size(471, 288)
        Me.Pic_gmp01.TabIndex = 1
        Me.Pic_gmp01.TabStop = False
        '
        'Tab_P001
        '
        Me.Tab_P001.Controls.Add(Me.GroupBox7)
        Me.Tab_P001.Controls.Add(Me.GroupBox4)
        Me.Tab_P001.Controls.Add(Me.Bt_OK1)
        Me.Tab_P001.Controls.Add(Me.Bt_Cancel1)
        Me.Tab_P001.Controls.Add(Me.GroupBox1)
        Me.Tab_P001.Controls.Add(Me.Bt_Save1)
        Me.Tab_P001.Controls.Add(Me.Bt_Read1)
        Me.Tab_P001.Controls.Add(Me.Pic_gme03)
        Me.Tab_P001.Controls.Add(Me.Pic_gme02)
        Me.Tab_P001.Controls.Add(Me.Pic_gme01)
        Me.Tab_P001.Controls.Add(Me.GridofTKLst)
        Me.Tab_P001.Controls.Add(Me.Pic_gme00)
        Me.Tab_P001.Controls.Add(Me.Pic_gmh00)
        Me.Tab_P001.Controls.Add(Me.Pic_gme04)
        Me.Tab_P001.Location = New System.Drawing.Point(4, 24)
        Me.Tab_P001.Name = "Tab_P001"
        Me.Tab_P001.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab_P001.Size = New System.Drawing.Size(783, 536)
        Me.Tab_P001.TabIndex = 1
        Me.Tab_P001.Text = "受梁"
        Me.Tab_P001.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label14)
        Me.GroupBox7.Controls.Add(Me.Label13)
        Me.GroupBox7.Controls.Add(Me.Txt_gm009)
        Me.GroupBox7.Controls.Add(Me.Txt_gm008)
        Me.GroupBox7.Controls.Add(Me.Label6)
        Me.GroupBox7.Controls.Add(Me.Label9)
        Me.GroupBox7.Controls.Add(Me.Txt_gm007)
        Me.GroupBox7.Controls.Add(Me.Txt_gm006)
        Me.GroupBox7.Location = New System.Drawing.Point(485, 420)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(250, 76)
        Me.GroupBox7.TabIndex = 13
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "載荷台数"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(171, 12)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(53, 12)
        Me.Label14.TabIndex = 20
        Me.Label14.Text = "検討方向"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(96, 11)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(65, 12)
        Me.Label13.TabIndex = 19
        Me.Label13.Text = "載荷幅方向"
        '
        'Txt_gm009
        '
        Me.Txt_gm009.Location = New System.Drawing.Point(164, 48)
        Me.Txt_gm009.Name = "Txt_gm009"
        Me.Txt_gm009.Size = New System.Drawing.Size(70, 19)
        Me.Txt_gm009.TabIndex = 18
        '
        'Txt_gm008
        '
        Me.Txt_gm008.Location = New System.Drawing.Point(164, 27)
        Me.Txt_gm008.Name = "Txt_gm008"
        Me.Txt_gm008.Size = New System.Drawing.Size(70, 19)
        Me.Txt_gm008.TabIndex = 17
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(11, 51)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(73, 12)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "全長方向(台)"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(11, 30)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(73, 12)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "全幅方向(台)"
        '
        'Txt_gm007
        '
        Me.Txt_gm007.Location = New System.Drawing.Point(93, 48)
        Me.Txt_gm007.Name = "Txt_gm007"
        Me.Txt_gm007.Size = New System.Drawing.Size(70, 19)
        Me.Txt_gm007.TabIndex = 14
        '
        'Txt_gm006
        '
        Me.Txt_gm006.Location = New System.Drawing.Point(93, 27)
        Me.Txt_gm006.Name = "Txt_gm006"
        Me.Txt_gm006.Size = New System.Drawing.Size(70, 19)
        Me.Txt_gm006.TabIndex = 13
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.GroupBox5)
        Me.GroupBox4.Controls.Add(Me.GroupBox6)
        Me.GroupBox4.Controls.Add(Me.Chk_gm00)
        Me.GroupBox4.Location = New System.Drawing.Point(258, 307)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(214, 198)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Op_gm004)
        Me.GroupBox5.Controls.Add(Me.Op_gm003)
        Me.GroupBox5.Controls.Add(Me.Op_gm002)
        Me.GroupBox5.Location = New System.Drawing.Point(11, 106)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(190, 83)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "影響線の使用方法"
        '
        'Op_gm004
        '
        Me.Op_gm004.AutoSize = True
        Me.Op_gm004.Location = New System.Drawing.Point(18, 60)
        Me.Op_gm004.Name = "Op_gm004"
        Me.Op_gm004.Size = New System.Drawing.Size(68, 16)
        Me.Op_gm004.TabIndex = 2
        Me.Op_gm004.TabStop = True
        Me.Op_gm004.Text = "パターン３"
        Me.Op_gm004.UseVisualStyleBackColor = True
        '
        'Op_gm003
        '
        Me.Op_gm003.AutoSize = True
        Me.Op_gm003.Location = New System.Drawing.Point(18, 38)
        Me.Op_gm003.Name = "Op_gm003"
        Me.Op_gm003.Size = New System.Drawing.Size(68, 16)
        Me.Op_gm003.TabIndex = 1
        Me.Op_gm003.TabStop = True
        Me.Op_gm003.Text = "パターン２"
        Me.Op_gm003.UseVisualStyleBackColor = True
        '
        'Op_gm002
        '
        Me.Op_gm002.AutoSize = True
        Me.Op_gm002.Location = New System.Drawing.Point(18, 16)
        Me.Op_gm002.Name = "Op_gm002"
        Me.Op_gm002.Size = New System.Drawing.Size(68, 16)
        Me.Op_gm002.TabIndex = 0
        Me.Op_gm002.TabStop = True
        Me.Op_gm002.Text = "パターン１"
        Me.Op_gm002.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Op_gm001)
        Me.GroupBox6.Controls.Add(Me.Op_gm000)
        Me.GroupBox6.Location = New System.Drawing.Point(11, 37)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(190, 61)
        Me.GroupBox6.TabIndex = 1
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "移動荷重の載荷方法"
        '
        'Op_gm001
        '
        Me.Op_gm001.AutoSize = True
        Me.Op_gm001.Location = New System.Drawing.Point(18, 38)
        Me.Op_gm001.Name = "Op_gm001"
        Me.Op_gm001.Size = New System.Drawing.Size(68, 16)
        Me.Op_gm001.TabIndex = 1
        Me.Op_gm001.TabStop = True
        Me.Op_gm001.Text = "パターン２"
        Me.Op_gm001.UseVisualStyleBackColor = True
        '
        'Op_gm000
        '
        Me.Op_gm000.AutoSize = True
        Me.Op_gm000.Location = New System.Drawing.Point(18, 16)
        Me.Op_gm000.Name = "Op_gm000"
        Me.Op_gm000.Size = New System.Drawing.Size(68, 16)
        Me.Op_gm000.TabIndex = 0
        Me.Op_gm000.TabStop = True
        Me.Op_gm000.Text = "パターン１"
        Me.Op_gm000.UseVisualStyleBackColor = True
        '
        'Chk_gm00
        '
        Me.Chk_gm00.Location = New System.Drawing.Point(29, 11)
        Me.Chk_gm00.Name = "Chk_gm00"
        Me.Chk_gm00.Size = New System.Drawing.Size(163, 22)
        Me.Chk_gm00.TabIndex = 0
        Me.Chk_gm00.Text = "主桁データを用いて計算する"
        Me.Chk_gm00.UseVisualStyleBackColor = True
        '
        'Pic_gme03
        '
        Me.Pic_gme03.BackColor = System.Drawing.Color.Black
        Me.Pic_gme03.Image = CType(resources.GetObject("Pic_gme03.Image"), System.Drawing.Image)
        Me.Pic_gme03.Location = New System.Drawing.Point(40, 16)
        Me.Pic_gme03.Name = "Pic_gme03"
        Me.Pic_gme03.Size = New System.Drawing.Size(695, 288)
        Me.Pic_gme03.TabIndex = 10
        Me.Pic_gme03.TabStop = False
        '
        'Pic_gme02
        '
        Me.Pic_gme02.BackColor = System.Drawing.Color.Black
        Me.Pic_gme02.Image = CType(resources.GetObject("Pic_gme02.Image"), System.Drawing.Image)
        Me.Pic_gme02.Location = New System.Drawing.Point(40, 16)
        Me.Pic_gme02.Name = "Pic_gme02"
        Me.Pic_gme02.Size = New System.Drawing.Size(695, 288)
        Me.Pic_gme02.TabIndex = 9
        Me.Pic_gme02.TabStop = False
        '
        'Pic_gme01
        '
        Me.Pic_gme01.BackColor = System.Drawing.Color.Black
        Me.Pic_gme01.Image = CType(resources.GetObject("Pic_gme01.Image"), System.Drawing.Image)
        Me.Pic_gme01.Location = New System.Drawing.Point(40, 16)
        Me.Pic_gme01.Name = "Pic_gme01"
        Me.Pic_gme01.Size = New System.Drawing.Size(695, 288)
        Me.Pic_gme01.TabIndex = 8
        Me.Pic_gme01.TabStop = False
        '
        'GridofTKLst
        '
        Me.GridofTKLst.AEC_Cell_EditFlg = True
        Me.GridofTKLst.AEC_CellBackColorNotEdit = System.Drawing.Color.LightGray
        Me.GridofTKLst.AEC_CellColorCheckOn = System.Drawing.Color.LightGreen
        Me.GridofTKLst.AEC_CellForeColorNotEdit = System.Drawing.Color.Black
        Me.GridofTKLst.AEC_CellPst_ReadOnlyFlg = False
        Me.GridofTKLst.AEC_EnterFlg = False
        Me.GridofTKLst.AEC_GridName = ""
        Me.GridofTKLst.AEC_Gyo_CFlg = False
        Me.GridofTKLst.AEC_Gyo_Nmax = CType(0, Short)
        Me.GridofTKLst.AEC_HelpMsgCtl = Nothing
        Me.GridofTKLst.AEC_HelpMsgFlag = False
        Me.GridofTKLst.AEC_KeyCmdDelFlg = False
        Me.GridofTKLst.AEC_LineMenuFlag = False
        Me.GridofTKLst.AEC_LineNoFlag = False
        Me.GridofTKLst.AEC_RowCount = CType(0, Short)
        Me.GridofTKLst.AEC_SelectCellColor_Flg = False
        Me.GridofTKLst.AllowUserToAddRows = False
        Me.GridofTKLst.AllowUserToDeleteRows = False
        Me.GridofTKLst.AllowUserToResizeColumns = False
        Me.GridofTKLst.AllowUserToResizeRows = False
        Me.GridofTKLst.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle_10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle_10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle_10.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle_10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle_10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle_10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle_10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofTKLst.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle_10
        Me.GridofTKLst.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle_11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle_11.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle_11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle_11.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle_11.SelectionBackColor = System.Drawing.Color.Navy
        DataGridViewCellStyle_11.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle_11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridofTKLst.DefaultCellStyle = DataGridViewCellStyle_11
        Me.GridofTKLst.Location = New System.Drawing.Point(40, 313)
        Me.GridofTKLst.Name = "GridofTKLst"
        DataGridViewCellStyle_12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle_12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle_12.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle_12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle_12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle_12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle_12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GridofTKLst.RowHeadersDefaultCellStyle = DataGridViewCellStyle_12
        Me.GridofTKLst.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridofTKLst.RowTemplate.Height = 18
        Me.GridofTKLst.ShowCellToolTips = False
        Me.GridofTKLst.Size = New System.Drawing.Size(204, 198)
        Me.GridofTKLst.TabIndex = 0
        '
        'Pic_gme00
        '
        Me.Pic_gme00.BackColor = System.Drawing.Color.Black
        Me.Pic_gme00.Image = CType(resources.GetObject("Pic_gme00.Image"), System.Drawing.Image)
        Me.Pic_gme00.Location = New System.Drawing.Point(40, 16)
        Me.Pic_gme00.Name = "Pic_gme00"
        Me.Pic_gme00.Size = New System.Drawing.Size(695, 288)
        Me.Pic_gme00.TabIndex = 7
        Me.Pic_gme00.TabStop = False
        '
        'Pic_gme04
        '
        Me.Pic_gme04.BackColor = System.Drawing.Color.Black
        Me.Pic_gme04.Image = CType(resources.GetObject("Pic_gme04.Image"), System.Drawing.Image)
        Me.Pic_gme04.Location = New System.Drawing.Point(40, 16)
        Me.Pic_gme04.Name = "Pic_gme04"
        Me.Pic_gme04.Size = New System.Drawing.Size(695, 288)
        Me.Pic_gme04.TabIndex = 11
        Me.Pic_gme04.TabStop = False
        '
        'frmTKList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.ControlBox = False
        Me.Controls.Add(Me.Tab_C001)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTKList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "移動荷重データ"
        CType(Me.Pic_gmh00, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Tab_C001.ResumeLayout(False)
        Me.Tab_P000.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.Pic_gmp00, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.GridofTKLpc00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridofTKLpc01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_gmp01, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab_P001.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.Pic_gme03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_gme02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_gme01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridofTKLst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_gme00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_gme04, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Pic_gmh00 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Txt_gm000 As System.Windows.Forms.TextBox
    Friend WithEvents Cmb_gm000 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Cmb_gm001 As System.Windows.Forms.ComboBox
    Friend WithEvents Txt_gm002 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm001 As System.Windows.Forms.TextBox
    Friend WithEvents Bt_Rvs As System.Windows.Forms.Button
    Friend WithEvents Bt_gm1 As System.Windows.Forms.Button
    Friend WithEvents Bt_gm0 As System.Windows.Forms.Button
    Friend WithEvents Op_gm1 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm0 As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Bt_Read1 As System.Windows.Forms.Button
    Friend WithEvents Bt_Save1 As System.Windows.Forms.Button
    Friend WithEvents Bt_Cancel1 As System.Windows.Forms.Button
    Friend WithEvents Bt_OK1 As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents GridofTKLst As JBK_PC.AEC_GRID
    Friend WithEvents Tab_C001 As System.Windows.Forms.TabControl
    Friend WithEvents Tab_P000 As System.Windows.Forms.TabPage
    Friend WithEvents Tab_P001 As System.Windows.Forms.TabPage
    Friend WithEvents Pic_gmp01 As System.Windows.Forms.PictureBox
    Friend WithEvents GridofTKLpc01 As JBK_PC.AEC_GRID
    Friend WithEvents Bt_OK0 As System.Windows.Forms.Button
    Friend WithEvents Bt_Cancel0 As System.Windows.Forms.Button
    Friend WithEvents Bt_Save0 As System.Windows.Forms.Button
    Friend WithEvents Bt_Read0 As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Bt_RvsPC As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm005 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm004 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm003 As System.Windows.Forms.TextBox
    Friend WithEvents GridofTKLpc00 As JBK_PC.AEC_GRID
    Friend WithEvents Pic_gmp00 As System.Windows.Forms.PictureBox
    Friend WithEvents Chk_gm00 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Op_gm004 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm003 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm002 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm001 As System.Windows.Forms.RadioButton
    Friend WithEvents Op_gm000 As System.Windows.Forms.RadioButton
    Friend WithEvents Pic_gme00 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_gme01 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_gme02 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_gme04 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_gme03 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm013 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm012 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm011 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm010 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm009 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm008 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Txt_gm007 As System.Windows.Forms.TextBox
    Friend WithEvents Txt_gm006 As System.Windows.Forms.TextBox
End Class
End Namespace
