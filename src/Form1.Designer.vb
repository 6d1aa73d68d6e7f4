<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.RadioButton12 = New System.Windows.Forms.RadioButton()
        Me.RadioButton13 = New System.Windows.Forms.RadioButton()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.NumericUpDown5 = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.RadioButton14 = New System.Windows.Forms.RadioButton()
        Me.RadioButton15 = New System.Windows.Forms.RadioButton()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.読み込んだ修飾塩基リストToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.CheckBox4)
        Me.TabPage1.Controls.Add(Me.CheckBox3)
        Me.TabPage1.Controls.Add(Me.CheckBox1)
        Me.TabPage1.Controls.Add(Me.Button8)
        Me.TabPage1.Controls.Add(Me.Button7)
        Me.TabPage1.Controls.Add(Me.Button6)
        Me.TabPage1.Controls.Add(Me.Button5)
        Me.TabPage1.Controls.Add(Me.Button4)
        Me.TabPage1.Controls.Add(Me.Button3)
        Me.TabPage1.Controls.Add(Me.TextBox2)
        Me.TabPage1.Controls.Add(Me.TextBox1)
        Me.TabPage1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.TabPage1.Text = "配列変換"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.CheckBox2)
        Me.TabPage2.Controls.Add(Me.NumericUpDown4)
        Me.TabPage2.Controls.Add(Me.ComboBox1)
        Me.TabPage2.Controls.Add(Me.NumericUpDown3)
        Me.TabPage2.Controls.Add(Me.ComboBox2)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Controls.Add(Me.Button13)
        Me.TabPage2.Controls.Add(Me.Button2)
        Me.TabPage2.Controls.Add(Me.TextBox4)
        Me.TabPage2.Controls.Add(Me.TextBox3)
        Me.TabPage2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.TabPage2.Text = "組成・質量"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.TextBox5)
        Me.TabPage3.Controls.Add(Me.NumericUpDown2)
        Me.TabPage3.Controls.Add(Me.NumericUpDown1)
        Me.TabPage3.Controls.Add(Me.GroupBox3)
        Me.TabPage3.Controls.Add(Me.Button9)
        Me.TabPage3.Controls.Add(Me.TextBox7)
        Me.TabPage3.Controls.Add(Me.TextBox6)
        Me.TabPage3.ContextMenuStrip = Me.ContextMenuStrip1
        Me.TabPage3.Text = "抽出"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox5)
        Me.TabPage4.Controls.Add(Me.Button14)
        Me.TabPage4.Controls.Add(Me.TextBox9)
        Me.TabPage4.Controls.Add(Me.TextBox8)
        Me.TabPage4.ContextMenuStrip = Me.ContextMenuStrip1
        Me.TabPage4.Text = "LNA/ENA"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Button18)
        Me.TabPage7.Controls.Add(Me.Button17)
        Me.TabPage7.Controls.Add(Me.Button16)
        Me.TabPage7.Controls.Add(Me.Button15)
        Me.TabPage7.Controls.Add(Me.CheckBox6)
        Me.TabPage7.Controls.Add(Me.CheckBox5)
        Me.TabPage7.Controls.Add(Me.GroupBox7)
        Me.TabPage7.Controls.Add(Me.NumericUpDown5)
        Me.TabPage7.Controls.Add(Me.Label13)
        Me.TabPage7.Controls.Add(Me.GroupBox6)
        Me.TabPage7.Controls.Add(Me.TableLayoutPanel3)
        Me.TabPage7.ContextMenuStrip = Me.ContextMenuStrip1
        Me.TabPage7.Text = "RNase 消化"
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.Button21)
        Me.TabPage8.Controls.Add(Me.Button20)
        Me.TabPage8.Controls.Add(Me.Button19)
        Me.TabPage8.Controls.Add(Me.CheckBox7)
        Me.TabPage8.Controls.Add(Me.TableLayoutPanel4)
        Me.TabPage8.ContextMenuStrip = Me.ContextMenuStrip1
        Me.TabPage8.Text = "相補鎖 FASTA"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(8, 8)
        Me.TextBox1.Multiline = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(560, 245)
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(8, 261)
        Me.TextBox2.Multiline = True
        Me.TextBox2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox2.Size = New System.Drawing.Size(560, 245)
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(580, 8)
        Me.Button3.Size = New System.Drawing.Size(190, 28)
        Me.Button3.Text = "空白削除"
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(580, 42)
        Me.Button4.Size = New System.Drawing.Size(190, 28)
        Me.Button4.Text = "改行削除"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(580, 76)
        Me.Button5.Size = New System.Drawing.Size(190, 28)
        Me.Button5.Text = "相補鎖"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(580, 110)
        Me.Button6.Size = New System.Drawing.Size(190, 28)
        Me.Button6.Text = "非修飾化"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(580, 144)
        Me.Button7.Size = New System.Drawing.Size(190, 28)
        Me.Button7.Text = "U→T"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(580, 178)
        Me.Button8.Size = New System.Drawing.Size(190, 28)
        Me.Button8.Text = "T→U"
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(580, 216)
        Me.CheckBox1.Size = New System.Drawing.Size(200, 24)
        Me.CheckBox1.Text = "未定義文字を警告しない"
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(580, 246)
        Me.CheckBox3.Size = New System.Drawing.Size(200, 24)
        Me.CheckBox3.Text = "FASTA の > 行と - を残す"
        '
        'CheckBox4
        '
        Me.CheckBox4.Location = New System.Drawing.Point(580, 276)
        Me.CheckBox4.Size = New System.Drawing.Size(200, 24)
        Me.CheckBox4.Text = "記号 . H < ; N を使う"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(8, 8)
        Me.TextBox3.Multiline = True
        Me.TextBox3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox3.Size = New System.Drawing.Size(560, 245)
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(8, 261)
        Me.TextBox4.Multiline = True
        Me.TextBox4.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox4.Size = New System.Drawing.Size(560, 245)
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(580, 8)
        Me.Button2.Size = New System.Drawing.Size(92, 28)
        Me.Button2.Text = "計算"
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(678, 8)
        Me.Button13.Size = New System.Drawing.Size(92, 28)
        Me.Button13.Text = "保存"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton4)
        Me.GroupBox1.Controls.Add(Me.RadioButton3)
        Me.GroupBox1.Location = New System.Drawing.Point(580, 44)
        Me.GroupBox1.Size = New System.Drawing.Size(190, 52)
        Me.GroupBox1.Text = "5' 末端"
        '
        'RadioButton3
        '
        Me.RadioButton3.Location = New System.Drawing.Point(8, 22)
        Me.RadioButton3.Checked = True
        Me.RadioButton3.Size = New System.Drawing.Size(80, 24)
        Me.RadioButton3.Text = "OH"
        '
        'RadioButton4
        '
        Me.RadioButton4.Location = New System.Drawing.Point(92, 22)
        Me.RadioButton4.Size = New System.Drawing.Size(90, 24)
        Me.RadioButton4.Text = "リン酸"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButton7)
        Me.GroupBox2.Controls.Add(Me.RadioButton6)
        Me.GroupBox2.Controls.Add(Me.RadioButton5)
        Me.GroupBox2.Location = New System.Drawing.Point(580, 102)
        Me.GroupBox2.Size = New System.Drawing.Size(190, 78)
        Me.GroupBox2.Text = "3' 末端"
        '
        'RadioButton5
        '
        Me.RadioButton5.Location = New System.Drawing.Point(8, 22)
        Me.RadioButton5.Checked = True
        Me.RadioButton5.Size = New System.Drawing.Size(80, 24)
        Me.RadioButton5.Text = "OH"
        '
        'RadioButton6
        '
        Me.RadioButton6.Location = New System.Drawing.Point(92, 22)
        Me.RadioButton6.Size = New System.Drawing.Size(90, 24)
        Me.RadioButton6.Text = "リン酸"
        '
        'RadioButton7
        '
        Me.RadioButton7.Location = New System.Drawing.Point(8, 48)
        Me.RadioButton7.Size = New System.Drawing.Size(170, 24)
        Me.RadioButton7.Text = "環状リン酸"
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Items.AddRange(New Object() {"RNA", "DNA"})
        Me.ComboBox2.Location = New System.Drawing.Point(580, 188)
        Me.ComboBox2.Size = New System.Drawing.Size(92, 24)
        Me.ComboBox2.SelectedIndex = 0
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.Location = New System.Drawing.Point(580, 220)
        Me.NumericUpDown3.Size = New System.Drawing.Size(92, 24)
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Items.AddRange(New Object() {"A", "U"})
        Me.ComboBox1.Location = New System.Drawing.Point(678, 220)
        Me.ComboBox1.Size = New System.Drawing.Size(92, 24)
        Me.ComboBox1.SelectedIndex = 0
        '
        'NumericUpDown4
        '
        Me.NumericUpDown4.Location = New System.Drawing.Point(580, 252)
        Me.NumericUpDown4.Size = New System.Drawing.Size(92, 24)
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(580, 284)
        Me.CheckBox2.Size = New System.Drawing.Size(200, 24)
        Me.CheckBox2.Text = "未定義文字を警告しない"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(8, 8)
        Me.TextBox6.Multiline = True
        Me.TextBox6.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox6.Size = New System.Drawing.Size(560, 245)
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(8, 261)
        Me.TextBox7.Multiline = True
        Me.TextBox7.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox7.Size = New System.Drawing.Size(560, 245)
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(580, 8)
        Me.Button9.Size = New System.Drawing.Size(190, 28)
        Me.Button9.Text = "抽出"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RadioButton9)
        Me.GroupBox3.Controls.Add(Me.RadioButton8)
        Me.GroupBox3.Location = New System.Drawing.Point(580, 44)
        Me.GroupBox3.Size = New System.Drawing.Size(190, 52)
        '
        'RadioButton8
        '
        Me.RadioButton8.Location = New System.Drawing.Point(8, 22)
        Me.RadioButton8.Checked = True
        Me.RadioButton8.Size = New System.Drawing.Size(80, 24)
        Me.RadioButton8.Text = "位置"
        '
        'RadioButton9
        '
        Me.RadioButton9.Location = New System.Drawing.Point(92, 22)
        Me.RadioButton9.Size = New System.Drawing.Size(90, 24)
        Me.RadioButton9.Text = "検索"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(580, 104)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown1.Size = New System.Drawing.Size(92, 24)
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Location = New System.Drawing.Point(580, 136)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.NumericUpDown2.Size = New System.Drawing.Size(92, 24)
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(580, 168)
        Me.TextBox5.Size = New System.Drawing.Size(190, 24)
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(8, 8)
        Me.TextBox8.Multiline = True
        Me.TextBox8.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox8.Size = New System.Drawing.Size(560, 245)
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(8, 261)
        Me.TextBox9.Multiline = True
        Me.TextBox9.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox9.Size = New System.Drawing.Size(560, 245)
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(580, 8)
        Me.Button14.Size = New System.Drawing.Size(190, 28)
        Me.Button14.Text = "計算"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.RadioButton11)
        Me.GroupBox5.Controls.Add(Me.RadioButton10)
        Me.GroupBox5.Location = New System.Drawing.Point(580, 44)
        Me.GroupBox5.Size = New System.Drawing.Size(190, 52)
        '
        'RadioButton10
        '
        Me.RadioButton10.Location = New System.Drawing.Point(8, 22)
        Me.RadioButton10.Checked = True
        Me.RadioButton10.Size = New System.Drawing.Size(80, 24)
        Me.RadioButton10.Text = "LNA"
        '
        'RadioButton11
        '
        Me.RadioButton11.Location = New System.Drawing.Point(92, 22)
        Me.RadioButton11.Size = New System.Drawing.Size(90, 24)
        Me.RadioButton11.Text = "ENA"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Label11, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox10, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label12, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox11, 0, 3)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(8, 8)
        Me.TableLayoutPanel3.RowCount = 4
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(560, 498)
        '
        'Label11
        '
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label11.Text = "配列 (FASTA)"
        '
        'TextBox10
        '
        Me.TextBox10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox10.Multiline = True
        Me.TextBox10.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'Label12
        '
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label12.Text = "断片"
        '
        'TextBox11
        '
        Me.TextBox11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox11.Multiline = True
        Me.TextBox11.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.RadioButton13)
        Me.GroupBox6.Controls.Add(Me.RadioButton12)
        Me.GroupBox6.Location = New System.Drawing.Point(580, 8)
        Me.GroupBox6.Size = New System.Drawing.Size(190, 78)
        Me.GroupBox6.Text = "酵素"
        '
        'RadioButton12
        '
        Me.RadioButton12.Location = New System.Drawing.Point(8, 22)
        Me.RadioButton12.Checked = True
        Me.RadioButton12.Size = New System.Drawing.Size(170, 24)
        Me.RadioButton12.Text = "RNase T1"
        '
        'RadioButton13
        '
        Me.RadioButton13.Location = New System.Drawing.Point(8, 48)
        Me.RadioButton13.Size = New System.Drawing.Size(170, 24)
        Me.RadioButton13.Text = "RNase A"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(580, 96)
        Me.Label13.Size = New System.Drawing.Size(92, 24)
        Me.Label13.Text = "最小長"
        '
        'NumericUpDown5
        '
        Me.NumericUpDown5.Location = New System.Drawing.Point(678, 94)
        Me.NumericUpDown5.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.NumericUpDown5.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown5.Size = New System.Drawing.Size(92, 24)
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.RadioButton15)
        Me.GroupBox7.Controls.Add(Me.RadioButton14)
        Me.GroupBox7.Location = New System.Drawing.Point(580, 124)
        Me.GroupBox7.Size = New System.Drawing.Size(190, 52)
        '
        'RadioButton14
        '
        Me.RadioButton14.Location = New System.Drawing.Point(8, 22)
        Me.RadioButton14.Size = New System.Drawing.Size(80, 24)
        Me.RadioButton14.Text = "DNA"
        '
        'RadioButton15
        '
        Me.RadioButton15.Location = New System.Drawing.Point(92, 22)
        Me.RadioButton15.Size = New System.Drawing.Size(90, 24)
        Me.RadioButton15.Text = "RNA"
        '
        'CheckBox5
        '
        Me.CheckBox5.Location = New System.Drawing.Point(580, 184)
        Me.CheckBox5.Size = New System.Drawing.Size(190, 24)
        Me.CheckBox5.Text = "相補鎖も"
        '
        'CheckBox6
        '
        Me.CheckBox6.Location = New System.Drawing.Point(580, 214)
        Me.CheckBox6.Size = New System.Drawing.Size(190, 24)
        Me.CheckBox6.Text = "隣り合う断片も"
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(580, 248)
        Me.Button15.Size = New System.Drawing.Size(190, 28)
        Me.Button15.Text = "消化"
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(580, 282)
        Me.Button16.Size = New System.Drawing.Size(190, 28)
        Me.Button16.Text = "クリア"
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(580, 316)
        Me.Button17.Size = New System.Drawing.Size(190, 28)
        Me.Button17.Text = "コピー"
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(580, 350)
        Me.Button18.Size = New System.Drawing.Size(190, 28)
        Me.Button18.Text = "保存"
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 1
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.Label14, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.TextBox12, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.Label15, 0, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.TextBox13, 0, 3)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(8, 8)
        Me.TableLayoutPanel4.RowCount = 4
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(560, 498)
        '
        'Label14
        '
        Me.Label14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label14.Text = "配列 (FASTA)"
        '
        'TextBox12
        '
        Me.TextBox12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox12.Multiline = True
        Me.TextBox12.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'Label15
        '
        Me.Label15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label15.Text = "相補鎖"
        '
        'TextBox13
        '
        Me.TextBox13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox13.Multiline = True
        Me.TextBox13.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'CheckBox7
        '
        Me.CheckBox7.Location = New System.Drawing.Point(580, 8)
        Me.CheckBox7.Size = New System.Drawing.Size(190, 24)
        Me.CheckBox7.Text = "T で出力"
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(580, 40)
        Me.Button19.Size = New System.Drawing.Size(190, 28)
        Me.Button19.Text = "相補鎖"
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(580, 74)
        Me.Button20.Size = New System.Drawing.Size(190, 28)
        Me.Button20.Text = "クリア"
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(580, 108)
        Me.Button21.Size = New System.Drawing.Size(190, 28)
        Me.Button21.Text = "保存"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.読み込んだ修飾塩基リストToolStripMenuItem})
        '
        '読み込んだ修飾塩基リストToolStripMenuItem
        '
        Me.読み込んだ修飾塩基リストToolStripMenuItem.Text = "読み込んだ修飾塩基リスト"
        '
        'Form1
        '
        Me.ClientSize = New System.Drawing.Size(800, 560)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.TabControl1)
        Me.Text = "modbase"
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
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
    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown4 As System.Windows.Forms.NumericUpDown

    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 読み込んだ修飾塩基リストToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton13 As System.Windows.Forms.RadioButton
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents NumericUpDown5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton15 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton14 As System.Windows.Forms.RadioButton
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' A value type: taking an element from an array or List gives a copy, so a field changed on
    ''' that copy is not seen in the collection; write the whole element back. Inside Form1 the name
    ''' modbase binds to this structure, not the enclosing namespace.
    ''' </summary>
    Public Structure modbase
        Public number As Integer
        Public name As String
        Public tradexp As String
        Public CAname As String
        Public CASnum As String
        ''' <summary>
        ''' Decimal stores base-10 digits exactly, so adding or comparing these values does not pick
        ''' up the binary rounding error Double would.
        ''' </summary>
        Public mass As Decimal
        Public elem As String
        Public exactmono As Decimal
        Public exactave As Decimal
        Public chr1 As Char
        Public eleC As Integer
        Public eleH As Integer
        Public eleN As Integer
        Public eleO As Integer
        Public eleP As Integer
        Public eleS As Integer
        Public eleSe As Integer
        Public unmodified As String
        Public comple_probe As String

        ''' <summary>
        ''' The parameterless default still exists. It leaves every String field Nothing, every
        ''' number zero and chr1 as Char zero, so code reading a default instance must allow for
        ''' those values.
        ''' </summary>
        Public Sub New(ByVal number As Integer, ByVal name As String, ByVal tradexp As String, ByVal CAname As String, ByVal CASnum As String, ByVal mass As Decimal, ByVal elem As String, ByVal exactmono As Decimal, ByVal exactave As Decimal, ByVal chr1 As Char, ByVal eleC As Integer, ByVal eleH As Integer, ByVal eleN As Integer, ByVal eleO As Integer, ByVal eleP As Integer, ByVal eleS As Integer, ByVal eleSe As Integer, ByVal unmodified As String, ByVal comple_probe As String)
            ' Each parameter has the same name as its field, so Me. is required on the left side.
            ' Without it the parameter is assigned to itself and the field keeps its default.
            Me.number = number
            Me.name = name
            Me.tradexp = tradexp
            Me.CAname = CAname
            Me.CASnum = CASnum
            Me.mass = mass
            Me.elem = elem
            Me.exactmono = exactmono
            Me.exactave = exactave
            Me.chr1 = chr1
            Me.eleC = eleC
            Me.eleH = eleH
            Me.eleN = eleN
            Me.eleO = eleO
            Me.eleP = eleP
            Me.eleS = eleS
            Me.eleSe = eleSe
            Me.unmodified = unmodified
            Me.comple_probe = comple_probe
        End Sub
    End Structure
End Class
