<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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

    'Windows フォーム デザイナに必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナに必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.btOpen = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btClr = New System.Windows.Forms.Button()
        Me.btSelall = New System.Windows.Forms.Button()
        Me.cb19 = New System.Windows.Forms.CheckBox()
        Me.cb18 = New System.Windows.Forms.CheckBox()
        Me.cb17 = New System.Windows.Forms.CheckBox()
        Me.cb16 = New System.Windows.Forms.CheckBox()
        Me.cb15 = New System.Windows.Forms.CheckBox()
        Me.cb14 = New System.Windows.Forms.CheckBox()
        Me.cb13 = New System.Windows.Forms.CheckBox()
        Me.cb12 = New System.Windows.Forms.CheckBox()
        Me.cb11 = New System.Windows.Forms.CheckBox()
        Me.cb10 = New System.Windows.Forms.CheckBox()
        Me.cb09 = New System.Windows.Forms.CheckBox()
        Me.cb08 = New System.Windows.Forms.CheckBox()
        Me.cb07 = New System.Windows.Forms.CheckBox()
        Me.cb06 = New System.Windows.Forms.CheckBox()
        Me.cb05 = New System.Windows.Forms.CheckBox()
        Me.cb04 = New System.Windows.Forms.CheckBox()
        Me.cb03 = New System.Windows.Forms.CheckBox()
        Me.cb02 = New System.Windows.Forms.CheckBox()
        Me.cb01 = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cur_num = New System.Windows.Forms.TextBox()
        Me.all_num = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Input file:"
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(57, 28)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(329, 47)
        Me.TextBox1.TabIndex = 1
        '
        'btOpen
        '
        Me.btOpen.Location = New System.Drawing.Point(388, 28)
        Me.btOpen.Name = "btOpen"
        Me.btOpen.Size = New System.Drawing.Size(75, 47)
        Me.btOpen.TabIndex = 2
        Me.btOpen.Text = "Open"
        Me.btOpen.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btClr)
        Me.GroupBox1.Controls.Add(Me.btSelall)
        Me.GroupBox1.Controls.Add(Me.cb19)
        Me.GroupBox1.Controls.Add(Me.cb18)
        Me.GroupBox1.Controls.Add(Me.cb17)
        Me.GroupBox1.Controls.Add(Me.cb16)
        Me.GroupBox1.Controls.Add(Me.cb15)
        Me.GroupBox1.Controls.Add(Me.cb14)
        Me.GroupBox1.Controls.Add(Me.cb13)
        Me.GroupBox1.Controls.Add(Me.cb12)
        Me.GroupBox1.Controls.Add(Me.cb11)
        Me.GroupBox1.Controls.Add(Me.cb10)
        Me.GroupBox1.Controls.Add(Me.cb09)
        Me.GroupBox1.Controls.Add(Me.cb08)
        Me.GroupBox1.Controls.Add(Me.cb07)
        Me.GroupBox1.Controls.Add(Me.cb06)
        Me.GroupBox1.Controls.Add(Me.cb05)
        Me.GroupBox1.Controls.Add(Me.cb04)
        Me.GroupBox1.Controls.Add(Me.cb03)
        Me.GroupBox1.Controls.Add(Me.cb02)
        Me.GroupBox1.Controls.Add(Me.cb01)
        Me.GroupBox1.Enabled = False
        Me.GroupBox1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(15, 219)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(448, 184)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Data channel select"
        '
        'btClr
        '
        Me.btClr.Location = New System.Drawing.Point(354, 146)
        Me.btClr.Name = "btClr"
        Me.btClr.Size = New System.Drawing.Size(75, 23)
        Me.btClr.TabIndex = 20
        Me.btClr.Text = "Clear"
        Me.btClr.UseVisualStyleBackColor = True
        '
        'btSelall
        '
        Me.btSelall.Location = New System.Drawing.Point(266, 146)
        Me.btSelall.Name = "btSelall"
        Me.btSelall.Size = New System.Drawing.Size(75, 23)
        Me.btSelall.TabIndex = 19
        Me.btSelall.Text = "All"
        Me.btSelall.UseVisualStyleBackColor = True
        '
        'cb19
        '
        Me.cb19.AutoSize = True
        Me.cb19.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb19.Location = New System.Drawing.Point(367, 84)
        Me.cb19.Name = "cb19"
        Me.cb19.Size = New System.Drawing.Size(62, 25)
        Me.cb19.TabIndex = 18
        Me.cb19.Text = "#19"
        Me.cb19.UseVisualStyleBackColor = True
        '
        'cb18
        '
        Me.cb18.AutoSize = True
        Me.cb18.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb18.Location = New System.Drawing.Point(367, 53)
        Me.cb18.Name = "cb18"
        Me.cb18.Size = New System.Drawing.Size(62, 25)
        Me.cb18.TabIndex = 17
        Me.cb18.Text = "#18"
        Me.cb18.UseVisualStyleBackColor = True
        '
        'cb17
        '
        Me.cb17.AutoSize = True
        Me.cb17.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb17.Location = New System.Drawing.Point(367, 22)
        Me.cb17.Name = "cb17"
        Me.cb17.Size = New System.Drawing.Size(62, 25)
        Me.cb17.TabIndex = 16
        Me.cb17.Text = "#17"
        Me.cb17.UseVisualStyleBackColor = True
        '
        'cb16
        '
        Me.cb16.AutoSize = True
        Me.cb16.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb16.Location = New System.Drawing.Point(279, 115)
        Me.cb16.Name = "cb16"
        Me.cb16.Size = New System.Drawing.Size(62, 25)
        Me.cb16.TabIndex = 15
        Me.cb16.Text = "#16"
        Me.cb16.UseVisualStyleBackColor = True
        '
        'cb15
        '
        Me.cb15.AutoSize = True
        Me.cb15.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb15.Location = New System.Drawing.Point(279, 84)
        Me.cb15.Name = "cb15"
        Me.cb15.Size = New System.Drawing.Size(62, 25)
        Me.cb15.TabIndex = 14
        Me.cb15.Text = "#15"
        Me.cb15.UseVisualStyleBackColor = True
        '
        'cb14
        '
        Me.cb14.AutoSize = True
        Me.cb14.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb14.Location = New System.Drawing.Point(279, 53)
        Me.cb14.Name = "cb14"
        Me.cb14.Size = New System.Drawing.Size(62, 25)
        Me.cb14.TabIndex = 13
        Me.cb14.Text = "#14"
        Me.cb14.UseVisualStyleBackColor = True
        '
        'cb13
        '
        Me.cb13.AutoSize = True
        Me.cb13.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb13.Location = New System.Drawing.Point(279, 22)
        Me.cb13.Name = "cb13"
        Me.cb13.Size = New System.Drawing.Size(62, 25)
        Me.cb13.TabIndex = 12
        Me.cb13.Text = "#13"
        Me.cb13.UseVisualStyleBackColor = True
        '
        'cb12
        '
        Me.cb12.AutoSize = True
        Me.cb12.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb12.Location = New System.Drawing.Point(191, 115)
        Me.cb12.Name = "cb12"
        Me.cb12.Size = New System.Drawing.Size(62, 25)
        Me.cb12.TabIndex = 11
        Me.cb12.Text = "#12"
        Me.cb12.UseVisualStyleBackColor = True
        '
        'cb11
        '
        Me.cb11.AutoSize = True
        Me.cb11.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb11.Location = New System.Drawing.Point(191, 84)
        Me.cb11.Name = "cb11"
        Me.cb11.Size = New System.Drawing.Size(62, 25)
        Me.cb11.TabIndex = 10
        Me.cb11.Text = "#11"
        Me.cb11.UseVisualStyleBackColor = True
        '
        'cb10
        '
        Me.cb10.AutoSize = True
        Me.cb10.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb10.Location = New System.Drawing.Point(191, 53)
        Me.cb10.Name = "cb10"
        Me.cb10.Size = New System.Drawing.Size(62, 25)
        Me.cb10.TabIndex = 9
        Me.cb10.Text = "#10"
        Me.cb10.UseVisualStyleBackColor = True
        '
        'cb09
        '
        Me.cb09.AutoSize = True
        Me.cb09.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb09.Location = New System.Drawing.Point(191, 22)
        Me.cb09.Name = "cb09"
        Me.cb09.Size = New System.Drawing.Size(62, 25)
        Me.cb09.TabIndex = 8
        Me.cb09.Text = "#09"
        Me.cb09.UseVisualStyleBackColor = True
        '
        'cb08
        '
        Me.cb08.AutoSize = True
        Me.cb08.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb08.Location = New System.Drawing.Point(103, 115)
        Me.cb08.Name = "cb08"
        Me.cb08.Size = New System.Drawing.Size(62, 25)
        Me.cb08.TabIndex = 7
        Me.cb08.Text = "#08"
        Me.cb08.UseVisualStyleBackColor = True
        '
        'cb07
        '
        Me.cb07.AutoSize = True
        Me.cb07.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb07.Location = New System.Drawing.Point(103, 84)
        Me.cb07.Name = "cb07"
        Me.cb07.Size = New System.Drawing.Size(62, 25)
        Me.cb07.TabIndex = 6
        Me.cb07.Text = "#07"
        Me.cb07.UseVisualStyleBackColor = True
        '
        'cb06
        '
        Me.cb06.AutoSize = True
        Me.cb06.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb06.Location = New System.Drawing.Point(103, 53)
        Me.cb06.Name = "cb06"
        Me.cb06.Size = New System.Drawing.Size(62, 25)
        Me.cb06.TabIndex = 5
        Me.cb06.Text = "#06"
        Me.cb06.UseVisualStyleBackColor = True
        '
        'cb05
        '
        Me.cb05.AutoSize = True
        Me.cb05.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb05.Location = New System.Drawing.Point(103, 22)
        Me.cb05.Name = "cb05"
        Me.cb05.Size = New System.Drawing.Size(62, 25)
        Me.cb05.TabIndex = 4
        Me.cb05.Text = "#05"
        Me.cb05.UseVisualStyleBackColor = True
        '
        'cb04
        '
        Me.cb04.AutoSize = True
        Me.cb04.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb04.Location = New System.Drawing.Point(15, 115)
        Me.cb04.Name = "cb04"
        Me.cb04.Size = New System.Drawing.Size(62, 25)
        Me.cb04.TabIndex = 3
        Me.cb04.Text = "#04"
        Me.cb04.UseVisualStyleBackColor = True
        '
        'cb03
        '
        Me.cb03.AutoSize = True
        Me.cb03.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb03.Location = New System.Drawing.Point(15, 84)
        Me.cb03.Name = "cb03"
        Me.cb03.Size = New System.Drawing.Size(62, 25)
        Me.cb03.TabIndex = 2
        Me.cb03.Text = "#03"
        Me.cb03.UseVisualStyleBackColor = True
        '
        'cb02
        '
        Me.cb02.AutoSize = True
        Me.cb02.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb02.Location = New System.Drawing.Point(15, 53)
        Me.cb02.Name = "cb02"
        Me.cb02.Size = New System.Drawing.Size(62, 25)
        Me.cb02.TabIndex = 1
        Me.cb02.Text = "#02"
        Me.cb02.UseVisualStyleBackColor = True
        '
        'cb01
        '
        Me.cb01.AutoSize = True
        Me.cb01.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cb01.Location = New System.Drawing.Point(15, 22)
        Me.cb01.Name = "cb01"
        Me.cb01.Size = New System.Drawing.Size(62, 25)
        Me.cb01.TabIndex = 0
        Me.cb01.Text = "#01"
        Me.cb01.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TextBox2)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.NumericUpDown2)
        Me.GroupBox2.Controls.Add(Me.NumericUpDown1)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Enabled = False
        Me.GroupBox2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(15, 409)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(448, 70)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Data range select"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(316, 33)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(72, 23)
        Me.TextBox2.TabIndex = 5
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(293, 36)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(17, 16)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "/"
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Location = New System.Drawing.Point(199, 34)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(75, 23)
        Me.NumericUpDown2.TabIndex = 3
        Me.NumericUpDown2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDown2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(70, 34)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(75, 23)
        Me.NumericUpDown1.TabIndex = 2
        Me.NumericUpDown1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NumericUpDown1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(162, 36)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(31, 16)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "To:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 36)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 16)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "From:"
        '
        'Button1
        '
        Me.Button1.Enabled = False
        Me.Button1.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button1.Location = New System.Drawing.Point(352, 485)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(111, 39)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "Start"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 147)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(115, 16)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Output folder:"
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(57, 166)
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(329, 47)
        Me.TextBox3.TabIndex = 9
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(392, 166)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 47)
        Me.Button2.TabIndex = 10
        Me.Button2.Text = "Set"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(15, 485)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(331, 18)
        Me.ProgressBar1.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(51, 511)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(126, 12)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Processed data (bytes):"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(259, 511)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(11, 12)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "/"
        '
        'cur_num
        '
        Me.cur_num.Location = New System.Drawing.Point(183, 508)
        Me.cur_num.Name = "cur_num"
        Me.cur_num.ReadOnly = True
        Me.cur_num.Size = New System.Drawing.Size(70, 19)
        Me.cur_num.TabIndex = 14
        Me.cur_num.Text = "0"
        Me.cur_num.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'all_num
        '
        Me.all_num.Location = New System.Drawing.Point(276, 508)
        Me.all_num.Name = "all_num"
        Me.all_num.ReadOnly = True
        Me.all_num.Size = New System.Drawing.Size(70, 19)
        Me.all_num.TabIndex = 15
        Me.all_num.Text = "0"
        Me.all_num.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RadioButton3)
        Me.GroupBox3.Controls.Add(Me.RadioButton2)
        Me.GroupBox3.Controls.Add(Me.RadioButton1)
        Me.GroupBox3.Enabled = False
        Me.GroupBox3.Location = New System.Drawing.Point(57, 81)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(406, 44)
        Me.GroupBox3.TabIndex = 16
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "File type"
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(248, 18)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(139, 16)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.Text = "DSP_old(BL9A,NW10A)"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(112, 18)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(120, 16)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "DSP(BL9A,NW10A)"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(11, 18)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(90, 16)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "MCA(BL12C)"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(479, 542)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.all_num)
        Me.Controls.Add(Me.cur_num)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btOpen)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "MSSD Data Converter"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents btOpen As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btClr As System.Windows.Forms.Button
    Friend WithEvents btSelall As System.Windows.Forms.Button
    Friend WithEvents cb19 As System.Windows.Forms.CheckBox
    Friend WithEvents cb18 As System.Windows.Forms.CheckBox
    Friend WithEvents cb17 As System.Windows.Forms.CheckBox
    Friend WithEvents cb16 As System.Windows.Forms.CheckBox
    Friend WithEvents cb15 As System.Windows.Forms.CheckBox
    Friend WithEvents cb14 As System.Windows.Forms.CheckBox
    Friend WithEvents cb13 As System.Windows.Forms.CheckBox
    Friend WithEvents cb12 As System.Windows.Forms.CheckBox
    Friend WithEvents cb11 As System.Windows.Forms.CheckBox
    Friend WithEvents cb10 As System.Windows.Forms.CheckBox
    Friend WithEvents cb09 As System.Windows.Forms.CheckBox
    Friend WithEvents cb08 As System.Windows.Forms.CheckBox
    Friend WithEvents cb07 As System.Windows.Forms.CheckBox
    Friend WithEvents cb06 As System.Windows.Forms.CheckBox
    Friend WithEvents cb05 As System.Windows.Forms.CheckBox
    Friend WithEvents cb04 As System.Windows.Forms.CheckBox
    Friend WithEvents cb03 As System.Windows.Forms.CheckBox
    Friend WithEvents cb02 As System.Windows.Forms.CheckBox
    Friend WithEvents cb01 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cur_num As System.Windows.Forms.TextBox
    Friend WithEvents all_num As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton

End Class
