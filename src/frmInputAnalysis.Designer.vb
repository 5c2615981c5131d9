<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmInputAnalysis
    Inherits System.Windows.Forms.Form

    'フォームの破棄は FormProxies.DisposeForm で行う
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        FormProxies.DisposeForm(Me, disposing)
    End Sub

    ''' <summary>FormProxies.DisposeBase から基本クラスの Dispose を呼ぶ</summary>
    Private Sub DisposeBase(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.Fs1 = New FarPoint.Win.Spread.FpSpread()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TextBox30 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.TextBox31 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TextBox33 = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TextBox34 = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TextBox35 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TextBox36 = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TextBox37 = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.TextBox38 = New System.Windows.Forms.TextBox()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.SolveDataSave = New System.Windows.Forms.Button()
        Me.DataPrint = New System.Windows.Forms.Button()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.RandDamping = New System.Windows.Forms.Button()
        Me.UniformDuration = New System.Windows.Forms.Button()
        Me.Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "タイトル"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(80, 12)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(600, 23)
        Me.TextBox1.TabIndex = 1
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(900, 648)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(110, 30)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "計算実行"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(1020, 648)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(110, 30)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "保存"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(1140, 648)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(110, 30)
        Me.Button3.TabIndex = 4
        Me.Button3.Text = "終了"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Location = New System.Drawing.Point(8, 42)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(1248, 598)
        Me.TabControl1.TabIndex = 5
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Controls.Add(Me.GroupBox6)
        Me.TabPage1.Controls.Add(Me.CheckBox8)
        Me.TabPage1.Location = New System.Drawing.Point(4, 26)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(1240, 568)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "計算条件"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Button6)
        Me.TabPage2.Controls.Add(Me.Label25)
        Me.TabPage2.Controls.Add(Me.Button7)
        Me.TabPage2.Controls.Add(Me.RadioButton4)
        Me.TabPage2.Controls.Add(Me.RadioButton5)
        Me.TabPage2.Controls.Add(Me.GroupBox9)
        Me.TabPage2.Controls.Add(Me.GroupBox14)
        Me.TabPage2.Controls.Add(Me.Button8)
        Me.TabPage2.Controls.Add(Me.TextBox17)
        Me.TabPage2.Controls.Add(Me.PictureBox1)
        Me.TabPage2.Controls.Add(Me.Button11)
        Me.TabPage2.Location = New System.Drawing.Point(4, 26)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(1240, 568)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "既存波形"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label16)
        Me.TabPage3.Controls.Add(Me.TextBox22)
        Me.TabPage3.Controls.Add(Me.Label17)
        Me.TabPage3.Controls.Add(Me.TextBox24)
        Me.TabPage3.Controls.Add(Me.Fs1)
        Me.TabPage3.Controls.Add(Me.PictureBox2)
        Me.TabPage3.Location = New System.Drawing.Point(4, 26)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1240, 568)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "目標スペクトル"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox7)
        Me.TabPage4.Controls.Add(Me.CheckBox13)
        Me.TabPage4.Controls.Add(Me.SolveDataSave)
        Me.TabPage4.Controls.Add(Me.DataPrint)
        Me.TabPage4.Controls.Add(Me.PictureBox4)
        Me.TabPage4.Controls.Add(Me.PictureBox5)
        Me.TabPage4.Controls.Add(Me.PictureBox6)
        Me.TabPage4.Controls.Add(Me.PictureBox3)
        Me.TabPage4.Controls.Add(Me.RandDamping)
        Me.TabPage4.Controls.Add(Me.UniformDuration)
        Me.TabPage4.Location = New System.Drawing.Point(4, 26)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1240, 568)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "計算結果"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.TextBox2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.TextBox3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.TextBox4)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(360, 125)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.Text = "作成波形"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(15, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(180, 20)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "時間刻み(sec)"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(200, 25)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(140, 23)
        Me.TextBox2.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(15, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(180, 20)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "データ数"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(200, 57)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(140, 23)
        Me.TextBox3.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(15, 92)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(180, 20)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "継続時間(sec)"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(200, 89)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(140, 23)
        Me.TextBox4.TabIndex = 5
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.RadioButton1)
        Me.GroupBox4.Controls.Add(Me.GroupBox2)
        Me.GroupBox4.Controls.Add(Me.RadioButton2)
        Me.GroupBox4.Controls.Add(Me.GroupBox3)
        Me.GroupBox4.Controls.Add(Me.RadioButton3)
        Me.GroupBox4.Controls.Add(Me.Label60)
        Me.GroupBox4.Location = New System.Drawing.Point(10, 145)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(360, 330)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.Text = "初期波形"
        '
        'RadioButton1
        '
        Me.RadioButton1.Location = New System.Drawing.Point(12, 22)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(330, 22)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.Text = "乱数位相・Jennings型の包絡"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.TextBox5)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.TextBox6)
        Me.GroupBox2.Location = New System.Drawing.Point(30, 46)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(315, 85)
        Me.GroupBox2.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(10, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(170, 20)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "乱数の初期値"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(185, 17)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(115, 23)
        Me.TextBox5.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(10, 52)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(170, 20)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "マグニチュード M"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(185, 49)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(115, 23)
        Me.TextBox6.TabIndex = 3
        '
        'RadioButton2
        '
        Me.RadioButton2.Location = New System.Drawing.Point(12, 138)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(330, 22)
        Me.RadioButton2.TabIndex = 2
        Me.RadioButton2.Text = "乱数位相・継続時間一定"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.TextBox8)
        Me.GroupBox3.Controls.Add(Me.CheckBox1)
        Me.GroupBox3.Controls.Add(Me.CheckBox2)
        Me.GroupBox3.Location = New System.Drawing.Point(30, 162)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(315, 85)
        Me.GroupBox3.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(10, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(170, 20)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "乱数の初期値"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(185, 17)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(115, 23)
        Me.TextBox8.TabIndex = 1
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(10, 52)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(100, 22)
        Me.CheckBox1.TabIndex = 2
        Me.CheckBox1.Text = "60秒"
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(120, 52)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(100, 22)
        Me.CheckBox2.TabIndex = 3
        Me.CheckBox2.Text = "120秒"
        '
        'RadioButton3
        '
        Me.RadioButton3.Location = New System.Drawing.Point(12, 254)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(330, 22)
        Me.RadioButton3.TabIndex = 4
        Me.RadioButton3.Text = "既存波の位相"
        '
        'Label60
        '
        Me.Label60.Location = New System.Drawing.Point(30, 280)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(320, 40)
        Me.Label60.TabIndex = 5
        Me.Label60.Text = "既存波形タブで波形ファイルを指定してください"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.CheckBox3)
        Me.GroupBox5.Controls.Add(Me.TextBox7)
        Me.GroupBox5.Controls.Add(Me.CheckBox4)
        Me.GroupBox5.Controls.Add(Me.TextBox9)
        Me.GroupBox5.Controls.Add(Me.CheckBox5)
        Me.GroupBox5.Controls.Add(Me.TextBox10)
        Me.GroupBox5.Controls.Add(Me.CheckBox6)
        Me.GroupBox5.Controls.Add(Me.TextBox11)
        Me.GroupBox5.Controls.Add(Me.CheckBox7)
        Me.GroupBox5.Controls.Add(Me.Label20)
        Me.GroupBox5.Controls.Add(Me.TextBox16)
        Me.GroupBox5.Controls.Add(Me.Label21)
        Me.GroupBox5.Location = New System.Drawing.Point(390, 10)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(430, 200)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.Text = "収束判定"
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(12, 25)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(250, 22)
        Me.CheckBox3.TabIndex = 0
        Me.CheckBox3.Text = "最小スペクトル比　≧"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(270, 24)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(100, 23)
        Me.TextBox7.TabIndex = 1
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(12, 58)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(250, 22)
        Me.CheckBox4.TabIndex = 2
        Me.CheckBox4.Text = "スペクトル比の変動係数　≦"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(270, 57)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(100, 23)
        Me.TextBox9.TabIndex = 3
        '
        'CheckBox5
        '
        Me.CheckBox5.Location = New System.Drawing.Point(12, 91)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(250, 22)
        Me.CheckBox5.TabIndex = 4
        Me.CheckBox5.Text = "SI値比　≧"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(270, 90)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(100, 23)
        Me.TextBox10.TabIndex = 5
        '
        'CheckBox6
        '
        Me.CheckBox6.Location = New System.Drawing.Point(12, 124)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(250, 22)
        Me.CheckBox6.TabIndex = 6
        Me.CheckBox6.Text = "スペクトル比の平均の誤差　≦"
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(270, 123)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(100, 23)
        Me.TextBox11.TabIndex = 7
        '
        'CheckBox7
        '
        Me.CheckBox7.Location = New System.Drawing.Point(12, 157)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(170, 22)
        Me.CheckBox7.TabIndex = 8
        Me.CheckBox7.Text = "国土交通省の適合仕様"
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(185, 160)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(80, 20)
        Me.Label20.TabIndex = 9
        Me.Label20.Text = "誤差　≦"
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(270, 156)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(100, 23)
        Me.TextBox16.TabIndex = 10
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(375, 160)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(50, 20)
        Me.Label21.TabIndex = 11
        Me.Label21.Text = "以内"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label8)
        Me.GroupBox6.Controls.Add(Me.TextBox12)
        Me.GroupBox6.Controls.Add(Me.Label9)
        Me.GroupBox6.Controls.Add(Me.TextBox13)
        Me.GroupBox6.Controls.Add(Me.Label10)
        Me.GroupBox6.Controls.Add(Me.TextBox14)
        Me.GroupBox6.Controls.Add(Me.Label11)
        Me.GroupBox6.Controls.Add(Me.TextBox15)
        Me.GroupBox6.Location = New System.Drawing.Point(390, 220)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(430, 160)
        Me.GroupBox6.TabIndex = 3
        Me.GroupBox6.Text = "スペクトルの評価"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(12, 28)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(250, 20)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "周期範囲　T1(sec)"
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(270, 25)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(100, 23)
        Me.TextBox12.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(12, 60)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(250, 20)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "周期範囲　T2(sec)"
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(270, 57)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(100, 23)
        Me.TextBox13.TabIndex = 3
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(12, 92)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(250, 20)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "周期ポイント数"
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(270, 89)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(100, 23)
        Me.TextBox14.TabIndex = 5
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(12, 124)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(250, 20)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "繰り返し回数"
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(270, 121)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(100, 23)
        Me.TextBox15.TabIndex = 7
        '
        'CheckBox8
        '
        Me.CheckBox8.Location = New System.Drawing.Point(400, 392)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(300, 22)
        Me.CheckBox8.TabIndex = 4
        Me.CheckBox8.Text = "Trifunac補正を行う"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(10, 10)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(130, 28)
        Me.Button6.TabIndex = 0
        Me.Button6.Text = "波形ファイル..."
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(150, 15)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(800, 20)
        Me.Label25.TabIndex = 1
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(960, 10)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(130, 28)
        Me.Button7.TabIndex = 2
        Me.Button7.Text = "開き直す..."
        '
        'RadioButton4
        '
        Me.RadioButton4.Location = New System.Drawing.Point(10, 45)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(120, 22)
        Me.RadioButton4.TabIndex = 3
        Me.RadioButton4.Text = "テキスト"
        '
        'RadioButton5
        '
        Me.RadioButton5.Location = New System.Drawing.Point(140, 45)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(180, 22)
        Me.RadioButton5.TabIndex = 4
        Me.RadioButton5.Text = "K-NET/KiK-net"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.CheckBox9)
        Me.GroupBox9.Controls.Add(Me.CheckBox10)
        Me.GroupBox9.Controls.Add(Me.CheckBox11)
        Me.GroupBox9.Controls.Add(Me.CheckBox12)
        Me.GroupBox9.Controls.Add(Me.Label27)
        Me.GroupBox9.Controls.Add(Me.TextBox18)
        Me.GroupBox9.Controls.Add(Me.Label59)
        Me.GroupBox9.Controls.Add(Me.TextBox23)
        Me.GroupBox9.Location = New System.Drawing.Point(10, 72)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(330, 150)
        Me.GroupBox9.TabIndex = 5
        Me.GroupBox9.Text = "データの区切り"
        '
        'CheckBox9
        '
        Me.CheckBox9.Location = New System.Drawing.Point(12, 22)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(70, 22)
        Me.CheckBox9.TabIndex = 0
        Me.CheckBox9.Text = "空白"
        '
        'CheckBox10
        '
        Me.CheckBox10.Location = New System.Drawing.Point(87, 22)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(70, 22)
        Me.CheckBox10.TabIndex = 1
        Me.CheckBox10.Text = "カンマ"
        '
        'CheckBox11
        '
        Me.CheckBox11.Location = New System.Drawing.Point(162, 22)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(70, 22)
        Me.CheckBox11.TabIndex = 2
        Me.CheckBox11.Text = "タブ"
        '
        'CheckBox12
        '
        Me.CheckBox12.Location = New System.Drawing.Point(237, 22)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(80, 22)
        Me.CheckBox12.TabIndex = 3
        Me.CheckBox12.Text = "固定長"
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(12, 60)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(180, 20)
        Me.Label27.TabIndex = 4
        Me.Label27.Text = "１行のデータ数"
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(200, 57)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(110, 23)
        Me.TextBox18.TabIndex = 5
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(12, 95)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(180, 20)
        Me.Label59.TabIndex = 6
        Me.Label59.Text = "１データの桁数"
        '
        'TextBox23
        '
        Me.TextBox23.Location = New System.Drawing.Point(200, 92)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(110, 23)
        Me.TextBox23.TabIndex = 7
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.Label12)
        Me.GroupBox14.Controls.Add(Me.TextBox19)
        Me.GroupBox14.Controls.Add(Me.Label13)
        Me.GroupBox14.Controls.Add(Me.TextBox20)
        Me.GroupBox14.Controls.Add(Me.Label14)
        Me.GroupBox14.Controls.Add(Me.TextBox21)
        Me.GroupBox14.Controls.Add(Me.Label15)
        Me.GroupBox14.Controls.Add(Me.ComboBox1)
        Me.GroupBox14.Location = New System.Drawing.Point(10, 230)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(330, 160)
        Me.GroupBox14.TabIndex = 6
        Me.GroupBox14.Text = "波形データ"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(12, 28)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(180, 20)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "ヘッダー行数"
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(200, 25)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(110, 23)
        Me.TextBox19.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(12, 60)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(180, 20)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "最大データ数(0:すべて)"
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(200, 57)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(110, 23)
        Me.TextBox20.TabIndex = 3
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(12, 92)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(180, 20)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "時間間隔(sec)"
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(200, 89)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(110, 23)
        Me.TextBox21.TabIndex = 5
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(12, 124)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(180, 20)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "単位"
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(200, 121)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(110, 23)
        Me.ComboBox1.TabIndex = 7
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(10, 400)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(130, 30)
        Me.Button8.TabIndex = 7
        Me.Button8.Text = "波形表示"
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(350, 45)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(880, 250)
        Me.TextBox17.TabIndex = 8
        Me.TextBox17.Multiline = True
        Me.TextBox17.ReadOnly = True
        Me.TextBox17.WordWrap = False
        Me.TextBox17.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox17.Font = New System.Drawing.Font(System.Drawing.FontFamily.GenericMonospace, 9.0!)
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(350, 305)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(880, 220)
        Me.PictureBox1.TabIndex = 9
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(1100, 532)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(130, 28)
        Me.Button11.TabIndex = 10
        Me.Button11.Text = "再表示"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(10, 13)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(170, 20)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "減衰定数 h"
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(185, 10)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(90, 23)
        Me.TextBox22.TabIndex = 1
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(10, 45)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(170, 20)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "作成波形の継続時間(sec)"
        '
        'TextBox24
        '
        Me.TextBox24.Location = New System.Drawing.Point(185, 42)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(90, 23)
        Me.TextBox24.TabIndex = 3
        Me.TextBox24.ReadOnly = True
        '
        'Fs1
        '
        Me.Fs1.Location = New System.Drawing.Point(10, 75)
        Me.Fs1.Name = "Fs1"
        Me.Fs1.Size = New System.Drawing.Size(260, 480)
        Me.Fs1.TabIndex = 4
        Me.Fs1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Fs1.Sheets.Add(Me.Sheet1)
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(290, 10)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(940, 545)
        Me.PictureBox2.TabIndex = 5
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label30)
        Me.GroupBox7.Controls.Add(Me.TextBox25)
        Me.GroupBox7.Controls.Add(Me.Label61)
        Me.GroupBox7.Controls.Add(Me.Label31)
        Me.GroupBox7.Controls.Add(Me.TextBox26)
        Me.GroupBox7.Controls.Add(Me.Label62)
        Me.GroupBox7.Controls.Add(Me.Label32)
        Me.GroupBox7.Controls.Add(Me.TextBox27)
        Me.GroupBox7.Controls.Add(Me.Label63)
        Me.GroupBox7.Controls.Add(Me.Label33)
        Me.GroupBox7.Controls.Add(Me.TextBox28)
        Me.GroupBox7.Controls.Add(Me.Label64)
        Me.GroupBox7.Controls.Add(Me.Label34)
        Me.GroupBox7.Controls.Add(Me.TextBox29)
        Me.GroupBox7.Controls.Add(Me.Label65)
        Me.GroupBox7.Controls.Add(Me.Label35)
        Me.GroupBox7.Controls.Add(Me.TextBox30)
        Me.GroupBox7.Controls.Add(Me.Label36)
        Me.GroupBox7.Controls.Add(Me.TextBox31)
        Me.GroupBox7.Controls.Add(Me.Label37)
        Me.GroupBox7.Controls.Add(Me.TextBox32)
        Me.GroupBox7.Controls.Add(Me.Label38)
        Me.GroupBox7.Controls.Add(Me.TextBox33)
        Me.GroupBox7.Controls.Add(Me.Label39)
        Me.GroupBox7.Controls.Add(Me.TextBox34)
        Me.GroupBox7.Controls.Add(Me.Label40)
        Me.GroupBox7.Controls.Add(Me.TextBox35)
        Me.GroupBox7.Controls.Add(Me.Label41)
        Me.GroupBox7.Controls.Add(Me.TextBox36)
        Me.GroupBox7.Controls.Add(Me.Label42)
        Me.GroupBox7.Controls.Add(Me.TextBox37)
        Me.GroupBox7.Controls.Add(Me.Label43)
        Me.GroupBox7.Controls.Add(Me.TextBox38)
        Me.GroupBox7.Location = New System.Drawing.Point(10, 5)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(370, 470)
        Me.GroupBox7.TabIndex = 0
        Me.GroupBox7.Text = "計算結果"
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(10, 25)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(190, 20)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "最小スペクトル比"
        '
        'TextBox25
        '
        Me.TextBox25.Location = New System.Drawing.Point(205, 22)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(100, 23)
        Me.TextBox25.TabIndex = 1
        Me.TextBox25.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label61
        '
        Me.Label61.Location = New System.Drawing.Point(312, 25)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(45, 20)
        Me.Label61.TabIndex = 2
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(10, 57)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(190, 20)
        Me.Label31.TabIndex = 3
        Me.Label31.Text = "スペクトル比の変動係数"
        '
        'TextBox26
        '
        Me.TextBox26.Location = New System.Drawing.Point(205, 54)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(100, 23)
        Me.TextBox26.TabIndex = 4
        Me.TextBox26.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label62
        '
        Me.Label62.Location = New System.Drawing.Point(312, 57)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(45, 20)
        Me.Label62.TabIndex = 5
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(10, 89)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(190, 20)
        Me.Label32.TabIndex = 6
        Me.Label32.Text = "スペクトル比の平均の誤差"
        '
        'TextBox27
        '
        Me.TextBox27.Location = New System.Drawing.Point(205, 86)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(100, 23)
        Me.TextBox27.TabIndex = 7
        Me.TextBox27.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label63
        '
        Me.Label63.Location = New System.Drawing.Point(312, 89)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(45, 20)
        Me.Label63.TabIndex = 8
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(10, 121)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(190, 20)
        Me.Label33.TabIndex = 9
        Me.Label33.Text = "SI値比"
        '
        'TextBox28
        '
        Me.TextBox28.Location = New System.Drawing.Point(205, 118)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(100, 23)
        Me.TextBox28.TabIndex = 10
        Me.TextBox28.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label64
        '
        Me.Label64.Location = New System.Drawing.Point(312, 121)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(45, 20)
        Me.Label64.TabIndex = 11
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(10, 153)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(190, 20)
        Me.Label34.TabIndex = 12
        Me.Label34.Text = "国土交通省仕様の誤差"
        '
        'TextBox29
        '
        Me.TextBox29.Location = New System.Drawing.Point(205, 150)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(100, 23)
        Me.TextBox29.TabIndex = 13
        Me.TextBox29.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label65
        '
        Me.Label65.Location = New System.Drawing.Point(312, 153)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(45, 20)
        Me.Label65.TabIndex = 14
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(10, 185)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(190, 20)
        Me.Label35.TabIndex = 15
        Me.Label35.Text = "繰り返し回数"
        '
        'TextBox30
        '
        Me.TextBox30.Location = New System.Drawing.Point(205, 182)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New System.Drawing.Size(100, 23)
        Me.TextBox30.TabIndex = 16
        Me.TextBox30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(10, 217)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(190, 20)
        Me.Label36.TabIndex = 17
        Me.Label36.Text = "最大加速度(gal)"
        '
        'TextBox31
        '
        Me.TextBox31.Location = New System.Drawing.Point(205, 214)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.Size = New System.Drawing.Size(100, 23)
        Me.TextBox31.TabIndex = 18
        Me.TextBox31.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(10, 249)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(190, 20)
        Me.Label37.TabIndex = 19
        Me.Label37.Text = "最大速度(cm/s)"
        '
        'TextBox32
        '
        Me.TextBox32.Location = New System.Drawing.Point(205, 246)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New System.Drawing.Size(100, 23)
        Me.TextBox32.TabIndex = 20
        Me.TextBox32.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(10, 281)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(190, 20)
        Me.Label38.TabIndex = 21
        Me.Label38.Text = "最大変位(cm)"
        '
        'TextBox33
        '
        Me.TextBox33.Location = New System.Drawing.Point(205, 278)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New System.Drawing.Size(100, 23)
        Me.TextBox33.TabIndex = 22
        Me.TextBox33.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(10, 313)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(190, 20)
        Me.Label39.TabIndex = 23
        Me.Label39.Text = "SI値 作成波(cm)"
        '
        'TextBox34
        '
        Me.TextBox34.Location = New System.Drawing.Point(205, 310)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.Size = New System.Drawing.Size(100, 23)
        Me.TextBox34.TabIndex = 24
        Me.TextBox34.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(10, 345)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(190, 20)
        Me.Label40.TabIndex = 25
        Me.Label40.Text = "SI値 目標(cm)"
        '
        'TextBox35
        '
        Me.TextBox35.Location = New System.Drawing.Point(205, 342)
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Size = New System.Drawing.Size(100, 23)
        Me.TextBox35.TabIndex = 26
        Me.TextBox35.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(10, 377)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(190, 20)
        Me.Label41.TabIndex = 27
        Me.Label41.Text = "時間刻み(sec)"
        '
        'TextBox36
        '
        Me.TextBox36.Location = New System.Drawing.Point(205, 374)
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New System.Drawing.Size(100, 23)
        Me.TextBox36.TabIndex = 28
        Me.TextBox36.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(10, 409)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(190, 20)
        Me.Label42.TabIndex = 29
        Me.Label42.Text = "データ数"
        '
        'TextBox37
        '
        Me.TextBox37.Location = New System.Drawing.Point(205, 406)
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New System.Drawing.Size(100, 23)
        Me.TextBox37.TabIndex = 30
        Me.TextBox37.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(10, 441)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(190, 20)
        Me.Label43.TabIndex = 31
        Me.Label43.Text = "継続時間(sec)"
        '
        'TextBox38
        '
        Me.TextBox38.Location = New System.Drawing.Point(205, 438)
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New System.Drawing.Size(100, 23)
        Me.TextBox38.TabIndex = 32
        Me.TextBox38.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CheckBox13
        '
        Me.CheckBox13.Location = New System.Drawing.Point(15, 482)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(300, 22)
        Me.CheckBox13.TabIndex = 1
        Me.CheckBox13.Text = "Trifunac補正"
        '
        'SolveDataSave
        '
        Me.SolveDataSave.Location = New System.Drawing.Point(10, 515)
        Me.SolveDataSave.Name = "SolveDataSave"
        Me.SolveDataSave.Size = New System.Drawing.Size(130, 30)
        Me.SolveDataSave.TabIndex = 2
        Me.SolveDataSave.Text = "波形保存"
        '
        'DataPrint
        '
        Me.DataPrint.Location = New System.Drawing.Point(150, 515)
        Me.DataPrint.Name = "DataPrint"
        Me.DataPrint.Size = New System.Drawing.Size(130, 30)
        Me.DataPrint.TabIndex = 3
        Me.DataPrint.Text = "印刷"
        '
        'PictureBox4
        '
        Me.PictureBox4.Location = New System.Drawing.Point(390, 5)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(440, 180)
        Me.PictureBox4.TabIndex = 4
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'PictureBox5
        '
        Me.PictureBox5.Location = New System.Drawing.Point(390, 192)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(440, 180)
        Me.PictureBox5.TabIndex = 5
        Me.PictureBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'PictureBox6
        '
        Me.PictureBox6.Location = New System.Drawing.Point(390, 379)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(440, 180)
        Me.PictureBox6.TabIndex = 6
        Me.PictureBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'PictureBox3
        '
        Me.PictureBox3.Location = New System.Drawing.Point(840, 5)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(390, 510)
        Me.PictureBox3.TabIndex = 7
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'RandDamping
        '
        Me.RandDamping.Location = New System.Drawing.Point(840, 525)
        Me.RandDamping.Name = "RandDamping"
        Me.RandDamping.Size = New System.Drawing.Size(190, 30)
        Me.RandDamping.TabIndex = 8
        Me.RandDamping.Text = "スペクトル比較"
        '
        'UniformDuration
        '
        Me.UniformDuration.Location = New System.Drawing.Point(1040, 525)
        Me.UniformDuration.Name = "UniformDuration"
        Me.UniformDuration.Size = New System.Drawing.Size(190, 30)
        Me.UniformDuration.TabIndex = 9
        Me.UniformDuration.Text = "スペクトル比"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Text = "コピー"
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Text = "貼り付け"
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Text = "行削除"
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Text = "行挿入"
        '
        'frmInputAnalysis
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1264, 681)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.TabControl1)
        Me.KeyPreview = True
        Me.Name = "frmInputAnalysis"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "模擬地震波の作成"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents TextBox1 As System.Windows.Forms.TextBox
    Public WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents Button2 As System.Windows.Forms.Button
    Public WithEvents Button3 As System.Windows.Forms.Button
    Public WithEvents TabControl1 As System.Windows.Forms.TabControl
    Public WithEvents TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents TabPage3 As System.Windows.Forms.TabPage
    Public WithEvents TabPage4 As System.Windows.Forms.TabPage
    Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents TextBox2 As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents TextBox3 As System.Windows.Forms.TextBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents TextBox4 As System.Windows.Forms.TextBox
    Public WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Public WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Public WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents TextBox5 As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents TextBox6 As System.Windows.Forms.TextBox
    Public WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Public WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents TextBox8 As System.Windows.Forms.TextBox
    Public WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Public WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Public WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Public WithEvents Label60 As System.Windows.Forms.Label
    Public WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Public WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Public WithEvents TextBox7 As System.Windows.Forms.TextBox
    Public WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Public WithEvents TextBox9 As System.Windows.Forms.TextBox
    Public WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Public WithEvents TextBox10 As System.Windows.Forms.TextBox
    Public WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Public WithEvents TextBox11 As System.Windows.Forms.TextBox
    Public WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents TextBox16 As System.Windows.Forms.TextBox
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents TextBox12 As System.Windows.Forms.TextBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents TextBox13 As System.Windows.Forms.TextBox
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents TextBox14 As System.Windows.Forms.TextBox
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents TextBox15 As System.Windows.Forms.TextBox
    Public WithEvents CheckBox8 As System.Windows.Forms.CheckBox
    Public WithEvents Button6 As System.Windows.Forms.Button
    Public WithEvents Label25 As System.Windows.Forms.Label
    Public WithEvents Button7 As System.Windows.Forms.Button
    Public WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Public WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Public WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Public WithEvents CheckBox9 As System.Windows.Forms.CheckBox
    Public WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Public WithEvents CheckBox11 As System.Windows.Forms.CheckBox
    Public WithEvents CheckBox12 As System.Windows.Forms.CheckBox
    Public WithEvents Label27 As System.Windows.Forms.Label
    Public WithEvents TextBox18 As System.Windows.Forms.TextBox
    Public WithEvents Label59 As System.Windows.Forms.Label
    Public WithEvents TextBox23 As System.Windows.Forms.TextBox
    Public WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents TextBox19 As System.Windows.Forms.TextBox
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents TextBox20 As System.Windows.Forms.TextBox
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents TextBox21 As System.Windows.Forms.TextBox
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Public WithEvents Button8 As System.Windows.Forms.Button
    Public WithEvents TextBox17 As System.Windows.Forms.TextBox
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents Button11 As System.Windows.Forms.Button
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents TextBox22 As System.Windows.Forms.TextBox
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents TextBox24 As System.Windows.Forms.TextBox
    Public WithEvents Fs1 As FarPoint.Win.Spread.FpSpread
    Public WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Public WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Public WithEvents Label30 As System.Windows.Forms.Label
    Public WithEvents TextBox25 As System.Windows.Forms.TextBox
    Public WithEvents Label61 As System.Windows.Forms.Label
    Public WithEvents Label31 As System.Windows.Forms.Label
    Public WithEvents TextBox26 As System.Windows.Forms.TextBox
    Public WithEvents Label62 As System.Windows.Forms.Label
    Public WithEvents Label32 As System.Windows.Forms.Label
    Public WithEvents TextBox27 As System.Windows.Forms.TextBox
    Public WithEvents Label63 As System.Windows.Forms.Label
    Public WithEvents Label33 As System.Windows.Forms.Label
    Public WithEvents TextBox28 As System.Windows.Forms.TextBox
    Public WithEvents Label64 As System.Windows.Forms.Label
    Public WithEvents Label34 As System.Windows.Forms.Label
    Public WithEvents TextBox29 As System.Windows.Forms.TextBox
    Public WithEvents Label65 As System.Windows.Forms.Label
    Public WithEvents Label35 As System.Windows.Forms.Label
    Public WithEvents TextBox30 As System.Windows.Forms.TextBox
    Public WithEvents Label36 As System.Windows.Forms.Label
    Public WithEvents TextBox31 As System.Windows.Forms.TextBox
    Public WithEvents Label37 As System.Windows.Forms.Label
    Public WithEvents TextBox32 As System.Windows.Forms.TextBox
    Public WithEvents Label38 As System.Windows.Forms.Label
    Public WithEvents TextBox33 As System.Windows.Forms.TextBox
    Public WithEvents Label39 As System.Windows.Forms.Label
    Public WithEvents TextBox34 As System.Windows.Forms.TextBox
    Public WithEvents Label40 As System.Windows.Forms.Label
    Public WithEvents TextBox35 As System.Windows.Forms.TextBox
    Public WithEvents Label41 As System.Windows.Forms.Label
    Public WithEvents TextBox36 As System.Windows.Forms.TextBox
    Public WithEvents Label42 As System.Windows.Forms.Label
    Public WithEvents TextBox37 As System.Windows.Forms.TextBox
    Public WithEvents Label43 As System.Windows.Forms.Label
    Public WithEvents TextBox38 As System.Windows.Forms.TextBox
    Public WithEvents CheckBox13 As System.Windows.Forms.CheckBox
    Public WithEvents SolveDataSave As System.Windows.Forms.Button
    Public WithEvents DataPrint As System.Windows.Forms.Button
    Public WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Public WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Public WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Public WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Public WithEvents RandDamping As System.Windows.Forms.Button
    Public WithEvents UniformDuration As System.Windows.Forms.Button
    Public WithEvents Sheet1 As FarPoint.Win.Spread.SheetView
    Public WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Public WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
End Class
