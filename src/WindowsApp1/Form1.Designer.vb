Namespace WindowsApp1
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(Form1))
        TabPage5 = New TabPage()
        CheckBox3 = New CheckBox()
        TextBox23 = New TextBox()
        Label33 = New Label()
        TextBox22 = New TextBox()
        Label32 = New Label()
        TextBox21 = New TextBox()
        Label31 = New Label()
        TextBox20 = New TextBox()
        Label30 = New Label()
        ComboBox10 = New ComboBox()
        Label29 = New Label()
        GroupBox10 = New GroupBox()
        RadioButton6 = New RadioButton()
        RadioButton5 = New RadioButton()
        RadioButton3 = New RadioButton()
        RadioButton4 = New RadioButton()
        GroupBox9 = New GroupBox()
        RadioButton2 = New RadioButton()
        RadioButton1 = New RadioButton()
        CheckBox2 = New CheckBox()
        TextBox19 = New TextBox()
        Label28 = New Label()
        TextBox18 = New TextBox()
        Label27 = New Label()
        TextBox17 = New TextBox()
        Label26 = New Label()
        Button14 = New Button()
        Button11 = New Button()
        TextBox7 = New TextBox()
        Label13 = New Label()
        TextBox3 = New TextBox()
        Label12 = New Label()
        GroupBox7 = New GroupBox()
        CheckBox20 = New CheckBox()
        CheckBox19 = New CheckBox()
        CheckBox18 = New CheckBox()
        ComboBox3 = New ComboBox()
        Label3 = New Label()
        Button8 = New Button()
        TabPage4 = New TabPage()
        Button16 = New Button()
        Button9 = New Button()
        GroupBox6 = New GroupBox()
        CheckBox14 = New CheckBox()
        CheckBox15 = New CheckBox()
        GroupBox5 = New GroupBox()
        CheckBox16 = New CheckBox()
        CheckBox17 = New CheckBox()
        ComboBox2 = New ComboBox()
        Label7 = New Label()
        ComboBox1 = New ComboBox()
        Label6 = New Label()
        Label5 = New Label()
        TextBox6 = New TextBox()
        GroupBox4 = New GroupBox()
        CheckBox27 = New CheckBox()
        CheckBox26 = New CheckBox()
        CheckBox25 = New CheckBox()
        CheckBox10 = New CheckBox()
        CheckBox11 = New CheckBox()
        CheckBox12 = New CheckBox()
        CheckBox13 = New CheckBox()
        GroupBox3 = New GroupBox()
        CheckBox9 = New CheckBox()
        CheckBox4 = New CheckBox()
        CheckBox7 = New CheckBox()
        CheckBox8 = New CheckBox()
        Button7 = New Button()
        TabPage3 = New TabPage()
        Button15 = New Button()
        GroupBox12 = New GroupBox()
        Label8 = New Label()
        TextBox8 = New TextBox()
        TextBox9 = New TextBox()
        Label11 = New Label()
        Label9 = New Label()
        TextBox11 = New TextBox()
        TextBox10 = New TextBox()
        Label10 = New Label()
        Button4 = New Button()
        Button6 = New Button()
        TabPage2 = New TabPage()
        Label36 = New Label()
        TextBox12 = New TextBox()
        Label20 = New Label()
        ProgressBar1 = New ProgressBar()
        Button26 = New Button()
        CheckBox36 = New CheckBox()
        CheckBox35 = New CheckBox()
        CheckBox34 = New CheckBox()
        Label35 = New Label()
        Label25 = New Label()
        Label24 = New Label()
        TextBox15 = New TextBox()
        Label23 = New Label()
        TextBox14 = New TextBox()
        Button23 = New Button()
        Button22 = New Button()
        Button21 = New Button()
        Button20 = New Button()
        Button19 = New Button()
        Button10 = New Button()
        Button2 = New Button()
        TextBox5 = New TextBox()
        Label4 = New Label()
        TextBox4 = New TextBox()
        Label2 = New Label()
        Label1 = New Label()
        TextBox2 = New TextBox()
        TextBox1 = New TextBox()
        Button1 = New Button()
        TabControl1 = New TabControl()
        ContextMenuStrip1 = New ContextMenuStrip(components)
        TabPage1 = New TabPage()
        TabControl2 = New TabControl()
        TabPage7 = New TabPage()
        ProgressBar3 = New ProgressBar()
        ProgressBar2 = New ProgressBar()
        GroupBox13 = New GroupBox()
        RadioButton11 = New RadioButton()
        RadioButton12 = New RadioButton()
        GroupBox11 = New GroupBox()
        RadioButton9 = New RadioButton()
        RadioButton10 = New RadioButton()
        GroupBox1 = New GroupBox()
        ComboBox11 = New ComboBox()
        Button5 = New Button()
        CheckBox23 = New CheckBox()
        CheckBox1 = New CheckBox()
        TextBox48 = New TextBox()
        Button17 = New Button()
        Label73 = New Label()
        Button3 = New Button()
        TextBox47 = New TextBox()
        Label72 = New Label()
        Label66 = New Label()
        Label71 = New Label()
        Label62 = New Label()
        ComboBox18 = New ComboBox()
        TextBox42 = New TextBox()
        Label70 = New Label()
        Label63 = New Label()
        TextBox46 = New TextBox()
        TextBox43 = New TextBox()
        TextBox45 = New TextBox()
        Label64 = New Label()
        Label69 = New Label()
        TextBox44 = New TextBox()
        Label65 = New Label()
        Label68 = New Label()
        Label67 = New Label()
        ComboBox17 = New ComboBox()
        ComboBox16 = New ComboBox()
        TabPage8 = New TabPage()
        GroupBox14 = New GroupBox()
        CheckBox28 = New CheckBox()
        GroupBox17 = New GroupBox()
        RadioButton7 = New RadioButton()
        RadioButton8 = New RadioButton()
        GroupBox15 = New GroupBox()
        TextBox36 = New TextBox()
        TextBox37 = New TextBox()
        Label56 = New Label()
        TextBox38 = New TextBox()
        TextBox39 = New TextBox()
        Label57 = New Label()
        Label58 = New Label()
        Label59 = New Label()
        TextBox40 = New TextBox()
        Label60 = New Label()
        Label61 = New Label()
        TextBox41 = New TextBox()
        GroupBox2 = New GroupBox()
        CheckBox5 = New CheckBox()
        CheckBox6 = New CheckBox()
        TabPage9 = New TabPage()
        GroupBox19 = New GroupBox()
        RadioButton13 = New RadioButton()
        RadioButton14 = New RadioButton()
        GroupBox20 = New GroupBox()
        CheckBox31 = New CheckBox()
        CheckBox32 = New CheckBox()
        GroupBox18 = New GroupBox()
        TextBox34 = New TextBox()
        TextBox35 = New TextBox()
        Label49 = New Label()
        TextBox49 = New TextBox()
        TextBox52 = New TextBox()
        Label54 = New Label()
        Label50 = New Label()
        Label51 = New Label()
        TextBox50 = New TextBox()
        Label52 = New Label()
        Label53 = New Label()
        TextBox51 = New TextBox()
        GroupBox16 = New GroupBox()
        ComboBox12 = New ComboBox()
        CheckBox29 = New CheckBox()
        CheckBox30 = New CheckBox()
        TextBox27 = New TextBox()
        Label37 = New Label()
        TextBox28 = New TextBox()
        Label38 = New Label()
        Label39 = New Label()
        Label40 = New Label()
        ComboBox13 = New ComboBox()
        Label42 = New Label()
        TextBox30 = New TextBox()
        TextBox32 = New TextBox()
        Label45 = New Label()
        Label47 = New Label()
        Label48 = New Label()
        ComboBox14 = New ComboBox()
        ComboBox15 = New ComboBox()
        TabPage6 = New TabPage()
        Button18 = New Button()
        GroupBox8 = New GroupBox()
        TextBox24 = New TextBox()
        Label34 = New Label()
        Label15 = New Label()
        ComboBox4 = New ComboBox()
        Label16 = New Label()
        ComboBox5 = New ComboBox()
        Label17 = New Label()
        ComboBox6 = New ComboBox()
        Label18 = New Label()
        ComboBox7 = New ComboBox()
        Label19 = New Label()
        ComboBox8 = New ComboBox()
        Button12 = New Button()
        CheckBox22 = New CheckBox()
        CheckBox21 = New CheckBox()
        Label14 = New Label()
        Button13 = New Button()
        TabPage10 = New TabPage()
        Button27 = New Button()
        Button24 = New Button()
        Button25 = New Button()
        TextBox13 = New TextBox()
        Label22 = New Label()
        CheckBox24 = New CheckBox()
        CheckBox33 = New CheckBox()
        Label21 = New Label()
        Timer1 = New Timer(components)
        Timer2 = New Timer(components)
        Timer3 = New Timer(components)
        Timer4 = New Timer(components)
        Timer5 = New Timer(components)
        Timer6 = New Timer(components)
        Timer7 = New Timer(components)
        Timer8 = New Timer(components)
        Timer9 = New Timer(components)
        Timer10 = New Timer(components)
        Timer11 = New Timer(components)
        Timer12 = New Timer(components)
        SaveFileDialog1 = New SaveFileDialog()
        OpenFileDialog1 = New OpenFileDialog()
        Timer13 = New Timer(components)
        Timer14 = New Timer(components)
        Timer15 = New Timer(components)
        Timer16 = New Timer(components)
        Timer17 = New Timer(components)
        ProgressBar4 = New ProgressBar()
        ProgressBar5 = New ProgressBar()
        ProgressBar6 = New ProgressBar()
        ProgressBar7 = New ProgressBar()
        ProgressBar8 = New ProgressBar()
        ProgressBar9 = New ProgressBar()
        ProgressBar10 = New ProgressBar()
        ProgressBar11 = New ProgressBar()
        ProgressBar12 = New ProgressBar()
        ProgressBar13 = New ProgressBar()
        TabPage5.SuspendLayout()
        GroupBox10.SuspendLayout()
        GroupBox9.SuspendLayout()
        GroupBox7.SuspendLayout()
        TabPage4.SuspendLayout()
        GroupBox6.SuspendLayout()
        GroupBox5.SuspendLayout()
        GroupBox4.SuspendLayout()
        GroupBox3.SuspendLayout()
        TabPage3.SuspendLayout()
        GroupBox12.SuspendLayout()
        TabPage2.SuspendLayout()
        TabControl1.SuspendLayout()
        TabPage1.SuspendLayout()
        TabControl2.SuspendLayout()
        TabPage7.SuspendLayout()
        GroupBox13.SuspendLayout()
        GroupBox11.SuspendLayout()
        GroupBox1.SuspendLayout()
        TabPage8.SuspendLayout()
        GroupBox14.SuspendLayout()
        GroupBox17.SuspendLayout()
        GroupBox15.SuspendLayout()
        GroupBox2.SuspendLayout()
        TabPage9.SuspendLayout()
        GroupBox19.SuspendLayout()
        GroupBox20.SuspendLayout()
        GroupBox18.SuspendLayout()
        GroupBox16.SuspendLayout()
        TabPage6.SuspendLayout()
        GroupBox8.SuspendLayout()
        TabPage10.SuspendLayout()
        SuspendLayout()
        ' 
        ' TabPage5
        ' 
        TabPage5.BackColor = Color.White
        TabPage5.Controls.Add(ProgressBar8)
        TabPage5.Controls.Add(ProgressBar9)
        TabPage5.Controls.Add(CheckBox3)
        TabPage5.Controls.Add(TextBox23)
        TabPage5.Controls.Add(Label33)
        TabPage5.Controls.Add(TextBox22)
        TabPage5.Controls.Add(Label32)
        TabPage5.Controls.Add(TextBox21)
        TabPage5.Controls.Add(Label31)
        TabPage5.Controls.Add(TextBox20)
        TabPage5.Controls.Add(Label30)
        TabPage5.Controls.Add(ComboBox10)
        TabPage5.Controls.Add(Label29)
        TabPage5.Controls.Add(GroupBox10)
        TabPage5.Controls.Add(GroupBox9)
        TabPage5.Controls.Add(CheckBox2)
        TabPage5.Controls.Add(TextBox19)
        TabPage5.Controls.Add(Label28)
        TabPage5.Controls.Add(TextBox18)
        TabPage5.Controls.Add(Label27)
        TabPage5.Controls.Add(TextBox17)
        TabPage5.Controls.Add(Label26)
        TabPage5.Controls.Add(Button14)
        TabPage5.Controls.Add(Button11)
        TabPage5.Controls.Add(TextBox7)
        TabPage5.Controls.Add(Label13)
        TabPage5.Controls.Add(TextBox3)
        TabPage5.Controls.Add(Label12)
        TabPage5.Controls.Add(GroupBox7)
        TabPage5.Controls.Add(ComboBox3)
        TabPage5.Controls.Add(Label3)
        TabPage5.Controls.Add(Button8)
        TabPage5.Location = New Point(4, 28)
        TabPage5.Name = "TabPage5"
        TabPage5.Size = New Size(592, 371)
        TabPage5.TabIndex = 4
        TabPage5.Text = "Wireless Security"
        ' 
        ' CheckBox3
        ' 
        CheckBox3.AutoSize = True
        CheckBox3.Location = New Point(165, 188)
        CheckBox3.Name = "CheckBox3"
        CheckBox3.Size = New Size(15, 14)
        CheckBox3.TabIndex = 59
        CheckBox3.UseVisualStyleBackColor = True
        CheckBox3.Visible = False
        ' 
        ' TextBox23
        ' 
        TextBox23.Location = New Point(403, 285)
        TextBox23.Name = "TextBox23"
        TextBox23.Size = New Size(139, 21)
        TextBox23.TabIndex = 58
        TextBox23.Visible = False
        ' 
        ' Label33
        ' 
        Label33.AutoSize = True
        Label33.Font = New Font("Yu Gothic", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label33.ForeColor = Color.DarkSlateGray
        Label33.Location = New Point(451, 269)
        Label33.Name = "Label33"
        Label33.Size = New Size(36, 14)
        Label33.TabIndex = 57
        Label33.Text = "KEY4"
        Label33.Visible = False
        ' 
        ' TextBox22
        ' 
        TextBox22.Location = New Point(403, 242)
        TextBox22.Name = "TextBox22"
        TextBox22.Size = New Size(139, 21)
        TextBox22.TabIndex = 56
        TextBox22.Visible = False
        ' 
        ' Label32
        ' 
        Label32.AutoSize = True
        Label32.Font = New Font("Yu Gothic", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label32.ForeColor = Color.DarkSlateGray
        Label32.Location = New Point(451, 226)
        Label32.Name = "Label32"
        Label32.Size = New Size(36, 14)
        Label32.TabIndex = 55
        Label32.Text = "KEY3"
        Label32.Visible = False
        ' 
        ' TextBox21
        ' 
        TextBox21.Location = New Point(209, 286)
        TextBox21.Name = "TextBox21"
        TextBox21.Size = New Size(139, 21)
        TextBox21.TabIndex = 54
        TextBox21.Visible = False
        ' 
        ' Label31
        ' 
        Label31.AutoSize = True
        Label31.Font = New Font("Yu Gothic", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label31.ForeColor = Color.DarkSlateGray
        Label31.Location = New Point(257, 270)
        Label31.Name = "Label31"
        Label31.Size = New Size(36, 14)
        Label31.TabIndex = 53
        Label31.Text = "KEY2"
        Label31.Visible = False
        ' 
        ' TextBox20
        ' 
        TextBox20.Location = New Point(209, 242)
        TextBox20.Name = "TextBox20"
        TextBox20.Size = New Size(139, 21)
        TextBox20.TabIndex = 52
        TextBox20.Visible = False
        ' 
        ' Label30
        ' 
        Label30.AutoSize = True
        Label30.Font = New Font("Yu Gothic", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label30.ForeColor = Color.DarkSlateGray
        Label30.Location = New Point(257, 226)
        Label30.Name = "Label30"
        Label30.Size = New Size(36, 14)
        Label30.TabIndex = 51
        Label30.Text = "KEY1"
        Label30.Visible = False
        ' 
        ' ComboBox10
        ' 
        ComboBox10.FormattingEnabled = True
        ComboBox10.Items.AddRange(New Object() {"64 bits 10 hex digits/5 ASCII", "128 bits 26 hex digits/13 ASCII"})
        ComboBox10.Location = New Point(378, 183)
        ComboBox10.Name = "ComboBox10"
        ComboBox10.Size = New Size(181, 24)
        ComboBox10.TabIndex = 50
        ComboBox10.Visible = False
        ' 
        ' Label29
        ' 
        Label29.AutoSize = True
        Label29.Font = New Font("Yu Gothic", 9F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label29.ForeColor = Color.DarkSlateGray
        Label29.Location = New Point(434, 158)
        Label29.Name = "Label29"
        Label29.Size = New Size(70, 16)
        Label29.TabIndex = 49
        Label29.Text = "Encryption"
        Label29.Visible = False
        ' 
        ' GroupBox10
        ' 
        GroupBox10.BackColor = SystemColors.Control
        GroupBox10.Controls.Add(RadioButton6)
        GroupBox10.Controls.Add(RadioButton5)
        GroupBox10.Controls.Add(RadioButton3)
        GroupBox10.Controls.Add(RadioButton4)
        GroupBox10.Font = New Font("Yu Gothic", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        GroupBox10.ForeColor = Color.DarkCyan
        GroupBox10.Location = New Point(378, 90)
        GroupBox10.Name = "GroupBox10"
        GroupBox10.Size = New Size(181, 50)
        GroupBox10.TabIndex = 48
        GroupBox10.TabStop = False
        GroupBox10.Text = "Default Transmit Key"
        GroupBox10.Visible = False
        ' 
        ' RadioButton6
        ' 
        RadioButton6.AutoSize = True
        RadioButton6.Font = New Font("Yu Gothic", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        RadioButton6.ForeColor = Color.DarkSlateGray
        RadioButton6.Location = New Point(145, 21)
        RadioButton6.Name = "RadioButton6"
        RadioButton6.Size = New Size(31, 18)
        RadioButton6.TabIndex = 3
        RadioButton6.TabStop = True
        RadioButton6.Text = "4"
        RadioButton6.UseVisualStyleBackColor = True
        ' 
        ' RadioButton5
        ' 
        RadioButton5.AutoSize = True
        RadioButton5.Font = New Font("Yu Gothic", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        RadioButton5.ForeColor = Color.DarkSlateGray
        RadioButton5.Location = New Point(101, 21)
        RadioButton5.Name = "RadioButton5"
        RadioButton5.Size = New Size(31, 18)
        RadioButton5.TabIndex = 2
        RadioButton5.TabStop = True
        RadioButton5.Text = "3"
        RadioButton5.UseVisualStyleBackColor = True
        ' 
        ' RadioButton3
        ' 
        RadioButton3.AutoSize = True
        RadioButton3.Font = New Font("Yu Gothic", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        RadioButton3.ForeColor = Color.DarkSlateGray
        RadioButton3.Location = New Point(59, 21)
        RadioButton3.Name = "RadioButton3"
        RadioButton3.Size = New Size(31, 18)
        RadioButton3.TabIndex = 1
        RadioButton3.TabStop = True
        RadioButton3.Text = "2"
        RadioButton3.UseVisualStyleBackColor = True
        ' 
        ' RadioButton4
        ' 
        RadioButton4.AutoSize = True
        RadioButton4.Font = New Font("Yu Gothic", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        RadioButton4.ForeColor = Color.DarkSlateGray
        RadioButton4.Location = New Point(14, 21)
        RadioButton4.Name = "RadioButton4"
        RadioButton4.Size = New Size(31, 18)
        RadioButton4.TabIndex = 0
        RadioButton4.TabStop = True
        RadioButton4.Text = "1"
        RadioButton4.UseVisualStyleBackColor = True
        ' 
        ' GroupBox9
        ' 
        GroupBox9.BackColor = SystemColors.Control
        GroupBox9.Controls.Add(RadioButton2)
        GroupBox9.Controls.Add(RadioButton1)
        GroupBox9.Font = New Font("Yu Gothic", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        GroupBox9.ForeColor = Color.DarkCyan
        GroupBox9.Location = New Point(378, 17)
        GroupBox9.Name = "GroupBox9"
        GroupBox9.Size = New Size(181, 50)
        GroupBox9.TabIndex = 47
        GroupBox9.TabStop = False
        GroupBox9.Text = "Authentication Type"
        GroupBox9.Visible = False
        ' 
        ' RadioButton2
        ' 
        RadioButton2.AutoSize = True
        RadioButton2.Font = New Font("Yu Gothic", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        RadioButton2.ForeColor = Color.DarkSlateGray
        RadioButton2.Location = New Point(91, 20)
        RadioButton2.Name = "RadioButton2"
        RadioButton2.Size = New Size(82, 18)
        RadioButton2.TabIndex = 1
        RadioButton2.TabStop = True
        RadioButton2.Text = "Shared Key"
        RadioButton2.UseVisualStyleBackColor = True
        ' 
        ' RadioButton1
        ' 
        RadioButton1.AutoSize = True
        RadioButton1.Font = New Font("Yu Gothic", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        RadioButton1.ForeColor = Color.DarkSlateGray
        RadioButton1.Location = New Point(11, 20)
        RadioButton1.Name = "RadioButton1"
        RadioButton1.Size = New Size(51, 18)
        RadioButton1.TabIndex = 0
        RadioButton1.TabStop = True
        RadioButton1.Text = "Open"
        RadioButton1.UseVisualStyleBackColor = True
        ' 
        ' CheckBox2
        ' 
        CheckBox2.AutoSize = True
        CheckBox2.Location = New Point(354, 189)
        CheckBox2.Name = "CheckBox2"
        CheckBox2.Size = New Size(15, 14)
        CheckBox2.TabIndex = 46
        CheckBox2.UseVisualStyleBackColor = True
        CheckBox2.Visible = False
        ' 
        ' TextBox19
        ' 
        TextBox19.Location = New Point(209, 184)
        TextBox19.Name = "TextBox19"
        TextBox19.PasswordChar = "*"c
        TextBox19.Size = New Size(139, 21)
        TextBox19.TabIndex = 45
        TextBox19.Visible = False
        ' 
        ' Label28
        ' 
        Label28.AutoSize = True
        Label28.Font = New Font("Yu Gothic", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label28.ForeColor = Color.DarkCyan
        Label28.Location = New Point(206, 158)
        Label28.Name = "Label28"
        Label28.Size = New Size(149, 14)
        Label28.TabIndex = 44
        Label28.Text = "Radius Auth Shared Secret"
        Label28.Visible = False
        ' 
        ' TextBox18
        ' 
        TextBox18.Location = New Point(19, 285)
        TextBox18.Name = "TextBox18"
        TextBox18.Size = New Size(139, 21)
        TextBox18.TabIndex = 43
        TextBox18.Visible = False
        ' 
        ' Label27
        ' 
        Label27.AutoSize = True
        Label27.Font = New Font("Yu Gothic", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label27.ForeColor = Color.DarkCyan
        Label27.Location = New Point(16, 269)
        Label27.Name = "Label27"
        Label27.Size = New Size(135, 14)
        Label27.TabIndex = 42
        Label27.Text = "Radius Auth Server Port"
        Label27.Visible = False
        ' 
        ' TextBox17
        ' 
        TextBox17.Location = New Point(19, 242)
        TextBox17.Name = "TextBox17"
        TextBox17.Size = New Size(139, 21)
        TextBox17.TabIndex = 41
        TextBox17.Visible = False
        ' 
        ' Label26
        ' 
        Label26.AutoSize = True
        Label26.Font = New Font("Yu Gothic", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label26.ForeColor = Color.DarkCyan
        Label26.Location = New Point(9, 224)
        Label26.Name = "Label26"
        Label26.Size = New Size(156, 14)
        Label26.TabIndex = 40
        Label26.Text = "Radius Auth Server Address"
        Label26.Visible = False
        ' 
        ' Button14
        ' 
        Button14.BackColor = Color.DarkSlateGray
        Button14.FlatStyle = FlatStyle.Flat
        Button14.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Button14.ForeColor = Color.White
        Button14.Location = New Point(363, 339)
        Button14.Name = "Button14"
        Button14.Size = New Size(142, 26)
        Button14.TabIndex = 39
        Button14.Text = "LEER"
        Button14.UseVisualStyleBackColor = False
        ' 
        ' Button11
        ' 
        Button11.BackColor = Color.DarkSlateGray
        Button11.FlatStyle = FlatStyle.Flat
        Button11.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Button11.ForeColor = Color.White
        Button11.Location = New Point(89, 339)
        Button11.Name = "Button11"
        Button11.Size = New Size(142, 26)
        Button11.TabIndex = 37
        Button11.Text = "CARGAR"
        Button11.UseVisualStyleBackColor = False
        ' 
        ' TextBox7
        ' 
        TextBox7.Location = New Point(19, 139)
        TextBox7.Name = "TextBox7"
        TextBox7.Size = New Size(139, 21)
        TextBox7.TabIndex = 36
        TextBox7.Visible = False
        ' 
        ' Label13
        ' 
        Label13.AutoSize = True
        Label13.Font = New Font("Yu Gothic", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label13.ForeColor = Color.DarkCyan
        Label13.Location = New Point(7, 115)
        Label13.Name = "Label13"
        Label13.Size = New Size(182, 14)
        Label13.TabIndex = 35
        Label13.Text = "KEY renewal interval(in seconds)"
        Label13.Visible = False
        ' 
        ' TextBox3
        ' 
        TextBox3.Location = New Point(19, 184)
        TextBox3.Name = "TextBox3"
        TextBox3.PasswordChar = "*"c
        TextBox3.Size = New Size(139, 21)
        TextBox3.TabIndex = 34
        TextBox3.Visible = False
        ' 
        ' Label12
        ' 
        Label12.AutoSize = True
        Label12.Font = New Font("Yu Gothic", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label12.ForeColor = Color.DarkCyan
        Label12.Location = New Point(35, 168)
        Label12.Name = "Label12"
        Label12.Size = New Size(99, 14)
        Label12.TabIndex = 33
        Label12.Text = "WPA Shared KEY"
        Label12.Visible = False
        ' 
        ' GroupBox7
        ' 
        GroupBox7.BackColor = SystemColors.Control
        GroupBox7.Controls.Add(CheckBox20)
        GroupBox7.Controls.Add(CheckBox19)
        GroupBox7.Controls.Add(CheckBox18)
        GroupBox7.Font = New Font("Yu Gothic", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        GroupBox7.ForeColor = Color.DarkCyan
        GroupBox7.Location = New Point(83, 51)
        GroupBox7.Name = "GroupBox7"
        GroupBox7.Size = New Size(198, 50)
        GroupBox7.TabIndex = 32
        GroupBox7.TabStop = False
        GroupBox7.Text = "WPA Algorithms"
        GroupBox7.Visible = False
        ' 
        ' CheckBox20
        ' 
        CheckBox20.AutoSize = True
        CheckBox20.Font = New Font("Yu Gothic", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        CheckBox20.ForeColor = Color.DarkSlateGray
        CheckBox20.Location = New Point(118, 20)
        CheckBox20.Name = "CheckBox20"
        CheckBox20.Size = New Size(80, 18)
        CheckBox20.TabIndex = 2
        CheckBox20.Text = "TKIP+AES"
        CheckBox20.UseVisualStyleBackColor = True
        ' 
        ' CheckBox19
        ' 
        CheckBox19.AutoSize = True
        CheckBox19.Font = New Font("Yu Gothic", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        CheckBox19.ForeColor = Color.DarkSlateGray
        CheckBox19.Location = New Point(64, 20)
        CheckBox19.Name = "CheckBox19"
        CheckBox19.Size = New Size(47, 18)
        CheckBox19.TabIndex = 1
        CheckBox19.Text = "AES"
        CheckBox19.UseVisualStyleBackColor = True
        ' 
        ' CheckBox18
        ' 
        CheckBox18.AutoSize = True
        CheckBox18.Font = New Font("Yu Gothic", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        CheckBox18.ForeColor = Color.DarkSlateGray
        CheckBox18.Location = New Point(7, 20)
        CheckBox18.Name = "CheckBox18"
        CheckBox18.Size = New Size(51, 18)
        CheckBox18.TabIndex = 0
        CheckBox18.Text = "TKIP"
        CheckBox18.UseVisualStyleBackColor = True
        ' 
        ' ComboBox3
        ' 
        ComboBox3.FormattingEnabled = True
        ComboBox3.Items.AddRange(New Object() {"Disable", "WPA Personal", "WPA Enterprise", "WPA2 Personal", "WPA2 Enterprise", "WPA2 Personal Mixed", "WPA2 Enterprise Mixed", "WEP"})
        ComboBox3.Location = New Point(117, 14)
        ComboBox3.Name = "ComboBox3"
        ComboBox3.Size = New Size(186, 24)
        ComboBox3.TabIndex = 31
        ' 
        ' Label3
        ' 
        Label3.AutoSize = True
        Label3.Font = New Font("Yu Gothic", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label3.ForeColor = Color.DarkCyan
        Label3.Location = New Point(16, 17)
        Label3.Name = "Label3"
        Label3.Size = New Size(83, 14)
        Label3.TabIndex = 30
        Label3.Text = "Security mode"
        ' 
        ' Button8
        ' 
        Button8.BackColor = Color.Transparent
        Button8.BackgroundImage = My.Resources.Resources._61208A
        Button8.BackgroundImageLayout = ImageLayout.Stretch
        Button8.FlatStyle = FlatStyle.Flat
        Button8.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Button8.ForeColor = Color.White
        Button8.Location = New Point(543, 318)
        Button8.Name = "Button8"
        Button8.Size = New Size(48, 52)
        Button8.TabIndex = 38
        Button8.UseVisualStyleBackColor = False
        ' 
        ' TabPage4
        ' 
        TabPage4.BackColor = Color.White
        TabPage4.Controls.Add(ProgressBar6)
        TabPage4.Controls.Add(ProgressBar7)
        TabPage4.Controls.Add(Button16)
        TabPage4.Controls.Add(Button9)
        TabPage4.Controls.Add(GroupBox6)
        TabPage4.Controls.Add(GroupBox5)
        TabPage4.Controls.Add(ComboBox2)
        TabPage4.Controls.Add(Label7)
        TabPage4.Controls.Add(ComboBox1)
        TabPage4.Controls.Add(Label6)
        TabPage4.Controls.Add(Label5)
        TabPage4.Controls.Add(TextBox6)
        TabPage4.Controls.Add(GroupBox4)
        TabPage4.Controls.Add(GroupBox3)
        TabPage4.Controls.Add(Button7)
        TabPage4.Location = New Point(4, 28)
        TabPage4.Name = "TabPage4"
        TabPage4.Size = New Size(592, 371)
        TabPage4.TabIndex = 3
        TabPage4.Text = "Wireless Basic"
        ' 
        ' Button16
        ' 
        Button16.BackColor = Color.DarkSlateGray
        Button16.FlatStyle = FlatStyle.Flat
        Button16.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Button16.ForeColor = Color.White
        Button16.Location = New Point(363, 339)
        Button16.Name = "Button16"
        Button16.Size = New Size(142, 26)
        Button16.TabIndex = 31
        Button16.Text = "LEER"
        Button16.UseVisualStyleBackColor = False
        ' 
        ' Button9
        ' 
        Button9.BackColor = Color.DarkSlateGray
        Button9.FlatStyle = FlatStyle.Flat
        Button9.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Button9.ForeColor = Color.White
        Button9.Location = New Point(89, 339)
        Button9.Name = "Button9"
        Button9.Size = New Size(142, 26)
        Button9.TabIndex = 30
        Button9.Text = "CARGAR"
        Button9.UseVisualStyleBackColor = False
        ' 
        ' GroupBox6
        ' 
        GroupBox6.BackColor = SystemColors.Control
        GroupBox6.Controls.Add(CheckBox14)
        GroupBox6.Controls.Add(CheckBox15)
        GroupBox6.Enabled = False
        GroupBox6.Font = New Font("Yu Gothic", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        GroupBox6.ForeColor = Color.DarkCyan
        GroupBox6.Location = New Point(353, 245)
        GroupBox6.Name = "GroupBox6"
        GroupBox6.Size = New Size(149, 46)
        GroupBox6.TabIndex = 14
        GroupBox6.TabStop = False
        GroupBox6.Text = "Extension Channel"
        ' 
        ' CheckBox14
        ' 
        CheckBox14.AutoSize = True
        CheckBox14.Font = New Font("Yu Gothic", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        CheckBox14.ForeColor = Color.DarkSlateGray
        CheckBox14.Location = New Point(83, 21)
        CheckBox14.Name = "CheckBox14"
        CheckBox14.Size = New Size(58, 18)
        CheckBox14.TabIndex = 1
        CheckBox14.Text = "Lower"
        CheckBox14.UseVisualStyleBackColor = True
        ' 
        ' CheckBox15
        ' 
        CheckBox15.AutoSize = True
        CheckBox15.Font = New Font("Yu Gothic", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        CheckBox15.ForeColor = Color.DarkSlateGray
        CheckBox15.Location = New Point(7, 21)
        CheckBox15.Name = "CheckBox15"
        CheckBox15.Size = New Size(56, 18)
        CheckBox15.TabIndex = 0
        CheckBox15.Text = "Upper"
        CheckBox15.UseVisualStyleBackColor = True
        ' 
        ' GroupBox5
        ' 
        GroupBox5.BackColor = SystemColors.Control
        GroupBox5.Controls.Add(CheckBox16)
        GroupBox5.Controls.Add(CheckBox17)
        GroupBox5.Font = New Font("Yu Gothic", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        GroupBox5.ForeColor = Color.DarkCyan
        GroupBox5.Location = New Point(90, 245)
        GroupBox5.Name = "GroupBox5"
        GroupBox5.Size = New Size(149, 46)
        GroupBox5.TabIndex = 12
        GroupBox5.TabStop = False
        GroupBox5.Text = "SSID Broadcast"
        ' 
        ' CheckBox16
        ' 
        CheckBox16.AutoSize = True
        CheckBox16.Font = New Font("Yu Gothic", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        CheckBox16.ForeColor = Color.DarkSlateGray
        CheckBox16.Location = New Point(83, 21)
        CheckBox16.Name = "CheckBox16"
        CheckBox16.Size = New Size(64, 18)
        CheckBox16.TabIndex = 1
        CheckBox16.Text = "Disable"
        CheckBox16.UseVisualStyleBackColor = True
        ' 
        ' CheckBox17
        ' 
        CheckBox17.AutoSize = True
        CheckBox17.Font = New Font("Yu Gothic", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        CheckBox17.ForeColor = Color.DarkSlateGray
        CheckBox17.Location = New Point(7, 21)
        CheckBox17.Name = "CheckBox17"
        CheckBox17.Size = New Size(60, 18)
        CheckBox17.TabIndex = 0
        CheckBox17.Text = "Enable"
        CheckBox17.UseVisualStyleBackColor = True
        ' 
        ' ComboBox2
        ' 
        ComboBox2.FormattingEnabled = True
        ComboBox2.Items.AddRange(New Object() {"20MHz", "40MHz", "Auto"})
        ComboBox2.Location = New Point(440, 186)
        ComboBox2.Name = "ComboBox2"
        ComboBox2.Size = New Size(121, 24)
        ComboBox2.TabIndex = 20
        ' 
        ' Label7
        ' 
        Label7.AutoSize = True
        Label7.Font = New Font("Yu Gothic", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label7.ForeColor = Color.DarkCyan
        Label7.Location = New Point(438, 168)
        Label7.Name = "Label7"
        Label7.Size = New Size(85, 14)
        Label7.TabIndex = 19
        Label7.Text = "Channel Width"
        ' 
        ' ComboBox1
        ' 
        ComboBox1.FormattingEnabled = True
        ComboBox1.Items.AddRange(New Object() {"Auto", "1. 2.412 GHz", "2. 2.417 GHz", "3. 2.422 GHz", "4. 2.427 GHz", "5. 2.432 GHz", "6. 2.437 GHz", "7. 2.442 GHz", "8. 2.447 GHz", "9. 2.452 GHz", "10. 2.457 GHz", "11. 2.462 GHz", "12. 2.467 GHz", "13. 2.472 GHz"})
        ComboBox1.Location = New Point(247, 185)
        ComboBox1.Name = "ComboBox1"
        ComboBox1.Size = New Size(121, 24)
        ComboBox1.TabIndex = 18
        ' 
        ' Label6
        ' 
        Label6.AutoSize = True
        Label6.Font = New Font("Yu Gothic", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label6.ForeColor = Color.DarkCyan
        Label6.Location = New Point(246, 168)
        Label6.Name = "Label6"
        Label6.Size = New Size(98, 14)
        Label6.TabIndex = 17
        Label6.Text = "Wireless Channel"
        ' 
        ' Label5
        ' 
        Label5.AutoSize = True
        Label5.Font = New Font("Yu Gothic", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label5.ForeColor = Color.DarkCyan
        Label5.Location = New Point(31, 168)
        Label5.Name = "Label5"
        Label5.Size = New Size(86, 14)
        Label5.TabIndex = 16
        Label5.Text = "Network Name"
        ' 
        ' TextBox6
        ' 
        TextBox6.Location = New Point(31, 187)
        TextBox6.Name = "TextBox6"
        TextBox6.Size = New Size(153, 21)
        TextBox6.TabIndex = 15
        ' 
        ' GroupBox4
        ' 
        GroupBox4.BackColor = SystemColors.Control
        GroupBox4.Controls.Add(CheckBox27)
        GroupBox4.Controls.Add(CheckBox26)
        GroupBox4.Controls.Add(CheckBox25)
        GroupBox4.Controls.Add(CheckBox10)
        GroupBox4.Controls.Add(CheckBox11)
        GroupBox4.Controls.Add(CheckBox12)
        GroupBox4.Controls.Add(CheckBox13)
        GroupBox4.Font = New Font("Yu Gothic", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        GroupBox4.ForeColor = Color.DarkCyan
        GroupBox4.Location = New Point(262, 32)
        GroupBox4.Name = "GroupBox4"
        GroupBox4.Size = New Size(311, 110)
        GroupBox4.TabIndex = 13
        GroupBox4.TabStop = False
        GroupBox4.Text = "Wireless Network Mode"
        ' 
        ' CheckBox27
        ' 
        CheckBox27.AutoSize = True
        CheckBox27.Font = New Font("Yu Gothic", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        CheckBox27.ForeColor = Color.DarkSlateGray
        CheckBox27.Location = New Point(244, 31)
        CheckBox27.Name = "CheckBox27"
        CheckBox27.Size = New Size(61, 18)
        CheckBox27.TabIndex = 6
        CheckBox27.Text = "N-Only"
        CheckBox27.UseVisualStyleBackColor = True
        ' 
        ' CheckBox26
        ' 
        CheckBox26.AutoSize = True
        CheckBox26.Font = New Font("Yu Gothic", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        CheckBox26.ForeColor = Color.DarkSlateGray
        CheckBox26.Location = New Point(163, 68)
        CheckBox26.Name = "CheckBox26"
        CheckBox26.Size = New Size(77, 18)
        CheckBox26.TabIndex = 5
        CheckBox26.Text = "NG-Mixed"
        CheckBox26.UseVisualStyleBackColor = True
        ' 
        ' CheckBox25
        ' 
        CheckBox25.AutoSize = True
        CheckBox25.Font = New Font("Yu Gothic", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        CheckBox25.ForeColor = Color.DarkSlateGray
        CheckBox25.Location = New Point(163, 31)
        CheckBox25.Name = "CheckBox25"
        CheckBox25.Size = New Size(61, 18)
        CheckBox25.TabIndex = 4
        CheckBox25.Text = "G-Only"
        CheckBox25.UseVisualStyleBackColor = True
        ' 
        ' CheckBox10
        ' 
        CheckBox10.AutoSize = True
        CheckBox10.Font = New Font("Yu Gothic", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        CheckBox10.ForeColor = Color.DarkSlateGray
        CheckBox10.Location = New Point(83, 68)
        CheckBox10.Name = "CheckBox10"
        CheckBox10.Size = New Size(60, 18)
        CheckBox10.TabIndex = 3
        CheckBox10.Text = "B-Only"
        CheckBox10.UseVisualStyleBackColor = True
        ' 
        ' CheckBox11
        ' 
        CheckBox11.AutoSize = True
        CheckBox11.Font = New Font("Yu Gothic", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        CheckBox11.ForeColor = Color.DarkSlateGray
        CheckBox11.Location = New Point(83, 31)
        CheckBox11.Name = "CheckBox11"
        CheckBox11.Size = New Size(74, 18)
        CheckBox11.TabIndex = 2
        CheckBox11.Text = "BG Mixed"
        CheckBox11.UseVisualStyleBackColor = True
        ' 
        ' CheckBox12
        ' 
        CheckBox12.AutoSize = True
        CheckBox12.Font = New Font("Yu Gothic", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        CheckBox12.ForeColor = Color.DarkSlateGray
        CheckBox12.Location = New Point(7, 68)
        CheckBox12.Name = "CheckBox12"
        CheckBox12.Size = New Size(56, 18)
        CheckBox12.TabIndex = 1
        CheckBox12.Text = "Mixed"
        CheckBox12.UseVisualStyleBackColor = True
        ' 
        ' CheckBox13
        ' 
        CheckBox13.AutoSize = True
        CheckBox13.Font = New Font("Yu Gothic", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        CheckBox13.ForeColor = Color.DarkSlateGray
        CheckBox13.Location = New Point(7, 31)
        CheckBox13.Name = "CheckBox13"
        CheckBox13.Size = New Size(64, 18)
        CheckBox13.TabIndex = 0
        CheckBox13.Text = "Disable"
        CheckBox13.UseVisualStyleBackColor = True
        ' 
        ' GroupBox3
        ' 
        GroupBox3.BackColor = SystemColors.Control
        GroupBox3.Controls.Add(CheckBox9)
        GroupBox3.Controls.Add(CheckBox4)
        GroupBox3.Controls.Add(CheckBox7)
        GroupBox3.Controls.Add(CheckBox8)
        GroupBox3.Font = New Font("Yu Gothic", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        GroupBox3.ForeColor = Color.DarkCyan
        GroupBox3.Location = New Point(17, 32)
        GroupBox3.Name = "GroupBox3"
        GroupBox3.Size = New Size(208, 110)
        GroupBox3.TabIndex = 11
        GroupBox3.TabStop = False
        GroupBox3.Text = "Wireless Mode"
        ' 
        ' CheckBox9
        ' 
        CheckBox9.AutoSize = True
        CheckBox9.Font = New Font("Yu Gothic", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        CheckBox9.ForeColor = Color.DarkSlateGray
        CheckBox9.Location = New Point(83, 68)
        CheckBox9.Name = "CheckBox9"
        CheckBox9.Size = New Size(106, 18)
        CheckBox9.TabIndex = 3
        CheckBox9.Text = "Repeater Bridge"
        CheckBox9.UseVisualStyleBackColor = True
        ' 
        ' CheckBox4
        ' 
        CheckBox4.AutoSize = True
        CheckBox4.Font = New Font("Yu Gothic", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        CheckBox4.ForeColor = Color.DarkSlateGray
        CheckBox4.Location = New Point(7, 68)
        CheckBox4.Name = "CheckBox4"
        CheckBox4.Size = New Size(71, 18)
        CheckBox4.TabIndex = 2
        CheckBox4.Text = "Repeater"
        CheckBox4.UseVisualStyleBackColor = True
        ' 
        ' CheckBox7
        ' 
        CheckBox7.AutoSize = True
        CheckBox7.Font = New Font("Yu Gothic", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        CheckBox7.ForeColor = Color.DarkSlateGray
        CheckBox7.Location = New Point(83, 31)
        CheckBox7.Name = "CheckBox7"
        CheckBox7.Size = New Size(56, 18)
        CheckBox7.TabIndex = 1
        CheckBox7.Text = "Client"
        CheckBox7.UseVisualStyleBackColor = True
        ' 
        ' CheckBox8
        ' 
        CheckBox8.AutoSize = True
        CheckBox8.Font = New Font("Yu Gothic", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        CheckBox8.ForeColor = Color.DarkSlateGray
        CheckBox8.Location = New Point(7, 31)
        CheckBox8.Name = "CheckBox8"
        CheckBox8.Size = New Size(40, 18)
        CheckBox8.TabIndex = 0
        CheckBox8.Text = "AP"
        CheckBox8.UseVisualStyleBackColor = True
        ' 
        ' Button7
        ' 
        Button7.BackColor = Color.Transparent
        Button7.BackgroundImage = My.Resources.Resources._61208A
        Button7.BackgroundImageLayout = ImageLayout.Stretch
        Button7.FlatStyle = FlatStyle.Flat
        Button7.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Button7.ForeColor = Color.White
        Button7.Location = New Point(543, 318)
        Button7.Name = "Button7"
        Button7.Size = New Size(48, 52)
        Button7.TabIndex = 29
        Button7.UseVisualStyleBackColor = False
        ' 
        ' TabPage3
        ' 
        TabPage3.BackColor = Color.White
        TabPage3.Controls.Add(ProgressBar4)
        TabPage3.Controls.Add(ProgressBar5)
        TabPage3.Controls.Add(Button15)
        TabPage3.Controls.Add(GroupBox12)
        TabPage3.Controls.Add(Button4)
        TabPage3.Controls.Add(Button6)
        TabPage3.Location = New Point(4, 28)
        TabPage3.Name = "TabPage3"
        TabPage3.Size = New Size(592, 371)
        TabPage3.TabIndex = 2
        TabPage3.Text = "Network SetUp"
        ' 
        ' Button15
        ' 
        Button15.BackColor = Color.DarkSlateGray
        Button15.FlatStyle = FlatStyle.Flat
        Button15.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Button15.ForeColor = Color.White
        Button15.Location = New Point(363, 339)
        Button15.Name = "Button15"
        Button15.Size = New Size(142, 26)
        Button15.TabIndex = 31
        Button15.Text = "LEER"
        Button15.UseVisualStyleBackColor = False
        ' 
        ' GroupBox12
        ' 
        GroupBox12.BackColor = SystemColors.Control
        GroupBox12.Controls.Add(Label8)
        GroupBox12.Controls.Add(TextBox8)
        GroupBox12.Controls.Add(TextBox9)
        GroupBox12.Controls.Add(Label11)
        GroupBox12.Controls.Add(Label9)
        GroupBox12.Controls.Add(TextBox11)
        GroupBox12.Controls.Add(TextBox10)
        GroupBox12.Controls.Add(Label10)
        GroupBox12.Font = New Font("Yu Gothic", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        GroupBox12.ForeColor = Color.DarkCyan
        GroupBox12.Location = New Point(63, 17)
        GroupBox12.Name = "GroupBox12"
        GroupBox12.Size = New Size(465, 296)
        GroupBox12.TabIndex = 30
        GroupBox12.TabStop = False
        GroupBox12.Text = "Router IP"
        ' 
        ' Label8
        ' 
        Label8.AutoSize = True
        Label8.Font = New Font("Yu Gothic", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label8.ForeColor = Color.DarkSlateGray
        Label8.Location = New Point(63, 20)
        Label8.Name = "Label8"
        Label8.Size = New Size(101, 16)
        Label8.TabIndex = 1
        Label8.Text = "Local IP Address"
        ' 
        ' TextBox8
        ' 
        TextBox8.Location = New Point(113, 45)
        TextBox8.Multiline = True
        TextBox8.Name = "TextBox8"
        TextBox8.Size = New Size(240, 25)
        TextBox8.TabIndex = 0
        ' 
        ' TextBox9
        ' 
        TextBox9.Location = New Point(113, 116)
        TextBox9.Name = "TextBox9"
        TextBox9.Size = New Size(240, 25)
        TextBox9.TabIndex = 2
        ' 
        ' Label11
        ' 
        Label11.AutoSize = True
        Label11.Font = New Font("Yu Gothic", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label11.ForeColor = Color.DarkSlateGray
        Label11.Location = New Point(63, 226)
        Label11.Name = "Label11"
        Label11.Size = New Size(67, 16)
        Label11.TabIndex = 7
        Label11.Text = "Local DNS"
        ' 
        ' Label9
        ' 
        Label9.AutoSize = True
        Label9.Font = New Font("Yu Gothic", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label9.ForeColor = Color.DarkSlateGray
        Label9.Location = New Point(63, 84)
        Label9.Name = "Label9"
        Label9.Size = New Size(81, 16)
        Label9.TabIndex = 3
        Label9.Text = "Subnet Mask"
        ' 
        ' TextBox11
        ' 
        TextBox11.Location = New Point(113, 252)
        TextBox11.Name = "TextBox11"
        TextBox11.Size = New Size(240, 25)
        TextBox11.TabIndex = 6
        ' 
        ' TextBox10
        ' 
        TextBox10.Location = New Point(113, 182)
        TextBox10.Name = "TextBox10"
        TextBox10.Size = New Size(240, 25)
        TextBox10.TabIndex = 4
        ' 
        ' Label10
        ' 
        Label10.AutoSize = True
        Label10.Font = New Font("Yu Gothic", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label10.ForeColor = Color.DarkSlateGray
        Label10.Location = New Point(63, 153)
        Label10.Name = "Label10"
        Label10.Size = New Size(57, 16)
        Label10.TabIndex = 5
        Label10.Text = "Gateway"
        ' 
        ' Button4
        ' 
        Button4.BackColor = Color.DarkSlateGray
        Button4.FlatStyle = FlatStyle.Flat
        Button4.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Button4.ForeColor = Color.White
        Button4.Location = New Point(89, 339)
        Button4.Name = "Button4"
        Button4.Size = New Size(142, 26)
        Button4.TabIndex = 8
        Button4.Text = "CARGAR"
        Button4.UseVisualStyleBackColor = False
        ' 
        ' Button6
        ' 
        Button6.BackColor = Color.Transparent
        Button6.BackgroundImage = My.Resources.Resources._61208A
        Button6.BackgroundImageLayout = ImageLayout.Stretch
        Button6.FlatStyle = FlatStyle.Flat
        Button6.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Button6.ForeColor = Color.White
        Button6.Location = New Point(543, 318)
        Button6.Name = "Button6"
        Button6.Size = New Size(48, 52)
        Button6.TabIndex = 29
        Button6.UseVisualStyleBackColor = False
        ' 
        ' TabPage2
        ' 
        TabPage2.BackColor = Color.White
        TabPage2.Controls.Add(Label36)
        TabPage2.Controls.Add(TextBox12)
        TabPage2.Controls.Add(Label20)
        TabPage2.Controls.Add(ProgressBar1)
        TabPage2.Controls.Add(Button26)
        TabPage2.Controls.Add(CheckBox36)
        TabPage2.Controls.Add(CheckBox35)
        TabPage2.Controls.Add(CheckBox34)
        TabPage2.Controls.Add(Label35)
        TabPage2.Controls.Add(Label25)
        TabPage2.Controls.Add(Label24)
        TabPage2.Controls.Add(TextBox15)
        TabPage2.Controls.Add(Label23)
        TabPage2.Controls.Add(TextBox14)
        TabPage2.Controls.Add(Button23)
        TabPage2.Controls.Add(Button22)
        TabPage2.Controls.Add(Button21)
        TabPage2.Controls.Add(Button20)
        TabPage2.Controls.Add(Button19)
        TabPage2.Controls.Add(Button10)
        TabPage2.Controls.Add(Button2)
        TabPage2.Controls.Add(TextBox5)
        TabPage2.Controls.Add(Label4)
        TabPage2.Controls.Add(TextBox4)
        TabPage2.Controls.Add(Label2)
        TabPage2.Controls.Add(Label1)
        TabPage2.Controls.Add(TextBox2)
        TabPage2.Controls.Add(TextBox1)
        TabPage2.Controls.Add(Button1)
        TabPage2.Font = New Font("Microsoft Sans Serif", 9F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        TabPage2.ForeColor = SystemColors.Highlight
        TabPage2.Location = New Point(4, 28)
        TabPage2.Name = "TabPage2"
        TabPage2.Padding = New Padding(3)
        TabPage2.Size = New Size(592, 371)
        TabPage2.TabIndex = 1
        TabPage2.Text = "Conectar"
        ' 
        ' Label36
        ' 
        Label36.AutoSize = True
        Label36.Font = New Font("Yu Gothic", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label36.ForeColor = Color.DarkCyan
        Label36.Location = New Point(65, 257)
        Label36.Name = "Label36"
        Label36.Size = New Size(23, 14)
        Label36.TabIndex = 89
        Label36.Text = "Sg."
        ' 
        ' TextBox12
        ' 
        TextBox12.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox12.Location = New Point(33, 254)
        TextBox12.Name = "TextBox12"
        TextBox12.Size = New Size(26, 20)
        TextBox12.TabIndex = 88
        TextBox12.Text = "1"
        ' 
        ' Label20
        ' 
        Label20.AutoSize = True
        Label20.Font = New Font("Yu Gothic", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label20.ForeColor = Color.DarkCyan
        Label20.Location = New Point(21, 228)
        Label20.Name = "Label20"
        Label20.Size = New Size(52, 14)
        Label20.TabIndex = 87
        Label20.Text = "TimeOut"
        ' 
        ' ProgressBar1
        ' 
        ProgressBar1.Location = New Point(382, 340)
        ProgressBar1.Name = "ProgressBar1"
        ProgressBar1.Size = New Size(115, 23)
        ProgressBar1.TabIndex = 86
        ' 
        ' Button26
        ' 
        Button26.BackColor = Color.DarkSlateGray
        Button26.FlatStyle = FlatStyle.Popup
        Button26.ForeColor = Color.White
        Button26.Location = New Point(394, 293)
        Button26.Name = "Button26"
        Button26.Size = New Size(91, 41)
        Button26.TabIndex = 85
        Button26.Text = "LEER"
        Button26.UseVisualStyleBackColor = False
        ' 
        ' CheckBox36
        ' 
        CheckBox36.AutoSize = True
        CheckBox36.Location = New Point(414, 198)
        CheckBox36.Name = "CheckBox36"
        CheckBox36.Size = New Size(15, 14)
        CheckBox36.TabIndex = 84
        CheckBox36.UseVisualStyleBackColor = True
        ' 
        ' CheckBox35
        ' 
        CheckBox35.AutoSize = True
        CheckBox35.Location = New Point(250, 198)
        CheckBox35.Name = "CheckBox35"
        CheckBox35.Size = New Size(15, 14)
        CheckBox35.TabIndex = 83
        CheckBox35.UseVisualStyleBackColor = True
        ' 
        ' CheckBox34
        ' 
        CheckBox34.AutoSize = True
        CheckBox34.Location = New Point(305, 112)
        CheckBox34.Name = "CheckBox34"
        CheckBox34.Size = New Size(15, 14)
        CheckBox34.TabIndex = 82
        CheckBox34.UseVisualStyleBackColor = True
        ' 
        ' Label35
        ' 
        Label35.AutoSize = True
        Label35.Font = New Font("Yu Gothic", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label35.ForeColor = Color.DarkCyan
        Label35.Location = New Point(299, 350)
        Label35.Name = "Label35"
        Label35.Size = New Size(36, 14)
        Label35.TabIndex = 40
        Label35.Text = "Abrir "
        ' 
        ' Label25
        ' 
        Label25.AutoSize = True
        Label25.Font = New Font("Yu Gothic", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label25.ForeColor = Color.DarkCyan
        Label25.Location = New Point(171, 350)
        Label25.Name = "Label25"
        Label25.Size = New Size(52, 14)
        Label25.TabIndex = 39
        Label25.Text = "Guardar "
        ' 
        ' Label24
        ' 
        Label24.AutoSize = True
        Label24.Font = New Font("Yu Gothic", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label24.ForeColor = Color.DarkCyan
        Label24.Location = New Point(292, 177)
        Label24.Name = "Label24"
        Label24.Size = New Size(103, 14)
        Label24.TabIndex = 38
        Label24.Text = "Nueva contraseña"
        ' 
        ' TextBox15
        ' 
        TextBox15.Font = New Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox15.Location = New Point(286, 194)
        TextBox15.Name = "TextBox15"
        TextBox15.PasswordChar = "*"c
        TextBox15.Size = New Size(121, 21)
        TextBox15.TabIndex = 37
        ' 
        ' Label23
        ' 
        Label23.AutoSize = True
        Label23.Font = New Font("Yu Gothic", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label23.ForeColor = Color.DarkCyan
        Label23.Location = New Point(129, 177)
        Label23.Name = "Label23"
        Label23.Size = New Size(105, 14)
        Label23.TabIndex = 36
        Label23.Text = "Contraseña Actual"
        ' 
        ' TextBox14
        ' 
        TextBox14.Font = New Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox14.Location = New Point(123, 194)
        TextBox14.Name = "TextBox14"
        TextBox14.PasswordChar = "*"c
        TextBox14.Size = New Size(121, 21)
        TextBox14.TabIndex = 35
        ' 
        ' Button23
        ' 
        Button23.BackColor = Color.Transparent
        Button23.BackgroundImage = My.Resources.Resources.signo2
        Button23.BackgroundImageLayout = ImageLayout.Zoom
        Button23.FlatStyle = FlatStyle.Flat
        Button23.ForeColor = Color.White
        Button23.Location = New Point(9, 309)
        Button23.Name = "Button23"
        Button23.Size = New Size(61, 56)
        Button23.TabIndex = 34
        Button23.UseVisualStyleBackColor = False
        ' 
        ' Button22
        ' 
        Button22.BackColor = Color.DarkSlateGray
        Button22.FlatStyle = FlatStyle.Popup
        Button22.ForeColor = Color.White
        Button22.Location = New Point(420, 13)
        Button22.Name = "Button22"
        Button22.Size = New Size(170, 29)
        Button22.TabIndex = 33
        Button22.Text = "CAMBIAR CONTRASEÑA"
        Button22.UseVisualStyleBackColor = False
        ' 
        ' Button21
        ' 
        Button21.BackColor = Color.Transparent
        Button21.BackgroundImage = My.Resources.Resources.icon1
        Button21.BackgroundImageLayout = ImageLayout.Zoom
        Button21.FlatStyle = FlatStyle.Flat
        Button21.ForeColor = Color.White
        Button21.Location = New Point(268, 280)
        Button21.Name = "Button21"
        Button21.Size = New Size(103, 67)
        Button21.TabIndex = 32
        Button21.UseVisualStyleBackColor = False
        ' 
        ' Button20
        ' 
        Button20.BackColor = Color.Transparent
        Button20.BackgroundImage = My.Resources.Resources.guardar1
        Button20.BackgroundImageLayout = ImageLayout.Stretch
        Button20.FlatStyle = FlatStyle.Flat
        Button20.ForeColor = Color.White
        Button20.Location = New Point(158, 280)
        Button20.Name = "Button20"
        Button20.Size = New Size(76, 67)
        Button20.TabIndex = 31
        Button20.UseVisualStyleBackColor = False
        ' 
        ' Button19
        ' 
        Button19.BackColor = Color.DarkSlateGray
        Button19.FlatStyle = FlatStyle.Popup
        Button19.ForeColor = Color.White
        Button19.Location = New Point(280, 13)
        Button19.Name = "Button19"
        Button19.Size = New Size(140, 29)
        Button19.TabIndex = 30
        Button19.Text = "REBOOT"
        Button19.UseVisualStyleBackColor = False
        ' 
        ' Button10
        ' 
        Button10.BackColor = Color.DarkSlateGray
        Button10.BackgroundImageLayout = ImageLayout.Stretch
        Button10.FlatStyle = FlatStyle.Popup
        Button10.ForeColor = SystemColors.ControlLightLight
        Button10.Location = New Point(3, 13)
        Button10.Name = "Button10"
        Button10.Size = New Size(142, 29)
        Button10.TabIndex = 29
        Button10.Text = "PING"
        Button10.UseVisualStyleBackColor = False
        ' 
        ' Button2
        ' 
        Button2.BackColor = Color.Transparent
        Button2.BackgroundImage = My.Resources.Resources._61208A
        Button2.BackgroundImageLayout = ImageLayout.Stretch
        Button2.FlatStyle = FlatStyle.Flat
        Button2.ForeColor = SystemColors.ControlLightLight
        Button2.Location = New Point(543, 318)
        Button2.Name = "Button2"
        Button2.Size = New Size(48, 52)
        Button2.TabIndex = 28
        Button2.UseVisualStyleBackColor = False
        ' 
        ' TextBox5
        ' 
        TextBox5.Location = New Point(513, 130)
        TextBox5.Multiline = True
        TextBox5.Name = "TextBox5"
        TextBox5.Size = New Size(60, 61)
        TextBox5.TabIndex = 27
        TextBox5.Visible = False
        ' 
        ' Label4
        ' 
        Label4.AutoSize = True
        Label4.Font = New Font("Yu Gothic", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label4.ForeColor = Color.DarkCyan
        Label4.Location = New Point(78, 108)
        Label4.Name = "Label4"
        Label4.Size = New Size(94, 19)
        Label4.TabIndex = 26
        Label4.Text = "Contraseña"
        ' 
        ' TextBox4
        ' 
        TextBox4.Font = New Font("Microsoft Sans Serif", 9F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox4.Location = New Point(178, 108)
        TextBox4.Name = "TextBox4"
        TextBox4.PasswordChar = "*"c
        TextBox4.Size = New Size(121, 21)
        TextBox4.TabIndex = 24
        ' 
        ' Label2
        ' 
        Label2.AutoSize = True
        Label2.Font = New Font("Yu Gothic", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label2.ForeColor = Color.DarkCyan
        Label2.Location = New Point(391, 78)
        Label2.Name = "Label2"
        Label2.Size = New Size(43, 14)
        Label2.TabIndex = 22
        Label2.Text = "Puerto"
        Label2.Visible = False
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Font = New Font("Yu Gothic", 11.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label1.ForeColor = Color.DarkCyan
        Label1.Location = New Point(78, 73)
        Label1.Name = "Label1"
        Label1.Size = New Size(24, 19)
        Label1.TabIndex = 21
        Label1.Text = "IP"
        ' 
        ' TextBox2
        ' 
        TextBox2.Location = New Point(394, 95)
        TextBox2.Name = "TextBox2"
        TextBox2.Size = New Size(35, 21)
        TextBox2.TabIndex = 20
        TextBox2.Text = "23"
        TextBox2.Visible = False
        ' 
        ' TextBox1
        ' 
        TextBox1.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TextBox1.Location = New Point(122, 74)
        TextBox1.Name = "TextBox1"
        TextBox1.Size = New Size(176, 20)
        TextBox1.TabIndex = 19
        TextBox1.Text = "10.0.8.252"
        ' 
        ' Button1
        ' 
        Button1.BackColor = Color.DarkSlateGray
        Button1.FlatStyle = FlatStyle.Popup
        Button1.ForeColor = Color.White
        Button1.Location = New Point(145, 13)
        Button1.Name = "Button1"
        Button1.Size = New Size(135, 29)
        Button1.TabIndex = 18
        Button1.Text = "CONECTAR"
        Button1.UseVisualStyleBackColor = False
        ' 
        ' TabControl1
        ' 
        TabControl1.Appearance = TabAppearance.FlatButtons
        TabControl1.ContextMenuStrip = ContextMenuStrip1
        TabControl1.Controls.Add(TabPage2)
        TabControl1.Controls.Add(TabPage1)
        TabControl1.Controls.Add(TabPage3)
        TabControl1.Controls.Add(TabPage4)
        TabControl1.Controls.Add(TabPage5)
        TabControl1.Controls.Add(TabPage6)
        TabControl1.Controls.Add(TabPage10)
        TabControl1.Font = New Font("Microsoft YaHei UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TabControl1.Location = New Point(1, 2)
        TabControl1.Multiline = True
        TabControl1.Name = "TabControl1"
        TabControl1.RightToLeft = RightToLeft.No
        TabControl1.SelectedIndex = 0
        TabControl1.Size = New Size(600, 403)
        TabControl1.SizeMode = TabSizeMode.FillToRight
        TabControl1.TabIndex = 0
        ' 
        ' ContextMenuStrip1
        ' 
        ContextMenuStrip1.Name = "ContextMenuStrip1"
        ContextMenuStrip1.Size = New Size(61, 4)
        ' 
        ' TabPage1
        ' 
        TabPage1.BackColor = Color.White
        TabPage1.Controls.Add(TabControl2)
        TabPage1.Location = New Point(4, 28)
        TabPage1.Name = "TabPage1"
        TabPage1.Padding = New Padding(3)
        TabPage1.Size = New Size(592, 371)
        TabPage1.TabIndex = 0
        TabPage1.Text = "SetUp"
        ' 
        ' TabControl2
        ' 
        TabControl2.Controls.Add(TabPage7)
        TabControl2.Controls.Add(TabPage8)
        TabControl2.Controls.Add(TabPage9)
        TabControl2.Location = New Point(3, 3)
        TabControl2.Name = "TabControl2"
        TabControl2.SelectedIndex = 0
        TabControl2.Size = New Size(586, 365)
        TabControl2.TabIndex = 83
        ' 
        ' TabPage7
        ' 
        TabPage7.Controls.Add(ProgressBar3)
        TabPage7.Controls.Add(ProgressBar2)
        TabPage7.Controls.Add(GroupBox13)
        TabPage7.Controls.Add(GroupBox11)
        TabPage7.Controls.Add(GroupBox1)
        TabPage7.Controls.Add(Button5)
        TabPage7.Controls.Add(CheckBox23)
        TabPage7.Controls.Add(CheckBox1)
        TabPage7.Controls.Add(TextBox48)
        TabPage7.Controls.Add(Button17)
        TabPage7.Controls.Add(Label73)
        TabPage7.Controls.Add(Button3)
        TabPage7.Controls.Add(TextBox47)
        TabPage7.Controls.Add(Label72)
        TabPage7.Controls.Add(Label66)
        TabPage7.Controls.Add(Label71)
        TabPage7.Controls.Add(Label62)
        TabPage7.Controls.Add(ComboBox18)
        TabPage7.Controls.Add(TextBox42)
        TabPage7.Controls.Add(Label70)
        TabPage7.Controls.Add(Label63)
        TabPage7.Controls.Add(TextBox46)
        TabPage7.Controls.Add(TextBox43)
        TabPage7.Controls.Add(TextBox45)
        TabPage7.Controls.Add(Label64)
        TabPage7.Controls.Add(Label69)
        TabPage7.Controls.Add(TextBox44)
        TabPage7.Controls.Add(Label65)
        TabPage7.Controls.Add(Label68)
        TabPage7.Controls.Add(Label67)
        TabPage7.Controls.Add(ComboBox17)
        TabPage7.Controls.Add(ComboBox16)
        TabPage7.Location = New Point(4, 25)
        TabPage7.Name = "TabPage7"
        TabPage7.Padding = New Padding(3)
        TabPage7.Size = New Size(578, 336)
        TabPage7.TabIndex = 0
        TabPage7.Text = "SetUp"
        TabPage7.UseVisualStyleBackColor = True
        ' 
        ' ProgressBar3
        ' 
        ProgressBar3.Location = New Point(103, 281)
        ProgressBar3.Name = "ProgressBar3"
        ProgressBar3.Size = New Size(115, 23)
        ProgressBar3.TabIndex = 88
        ' 
        ' ProgressBar2
        ' 
        ProgressBar2.Location = New Point(331, 281)
        ProgressBar2.Name = "ProgressBar2"
        ProgressBar2.Size = New Size(115, 23)
        ProgressBar2.TabIndex = 87
        ' 
        ' GroupBox13
        ' 
        GroupBox13.BackColor = SystemColors.Control
        GroupBox13.Controls.Add(RadioButton11)
        GroupBox13.Controls.Add(RadioButton12)
        GroupBox13.Font = New Font("Yu Gothic", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        GroupBox13.ForeColor = Color.DarkCyan
        GroupBox13.Location = New Point(370, 16)
        GroupBox13.Name = "GroupBox13"
        GroupBox13.Size = New Size(188, 49)
        GroupBox13.TabIndex = 84
        GroupBox13.TabStop = False
        GroupBox13.Text = "Wan Nat"
        ' 
        ' RadioButton11
        ' 
        RadioButton11.AutoSize = True
        RadioButton11.Font = New Font("Microsoft YaHei UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        RadioButton11.ForeColor = SystemColors.ControlText
        RadioButton11.Location = New Point(17, 21)
        RadioButton11.Name = "RadioButton11"
        RadioButton11.Size = New Size(61, 20)
        RadioButton11.TabIndex = 18
        RadioButton11.TabStop = True
        RadioButton11.Text = "Enable"
        RadioButton11.UseVisualStyleBackColor = True
        ' 
        ' RadioButton12
        ' 
        RadioButton12.AutoSize = True
        RadioButton12.Font = New Font("Microsoft YaHei UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        RadioButton12.ForeColor = SystemColors.ControlText
        RadioButton12.Location = New Point(103, 21)
        RadioButton12.Name = "RadioButton12"
        RadioButton12.Size = New Size(64, 20)
        RadioButton12.TabIndex = 19
        RadioButton12.TabStop = True
        RadioButton12.Text = "Disable"
        RadioButton12.UseVisualStyleBackColor = True
        ' 
        ' GroupBox11
        ' 
        GroupBox11.BackColor = SystemColors.Control
        GroupBox11.Controls.Add(RadioButton9)
        GroupBox11.Controls.Add(RadioButton10)
        GroupBox11.Font = New Font("Yu Gothic", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        GroupBox11.ForeColor = Color.DarkCyan
        GroupBox11.Location = New Point(174, 16)
        GroupBox11.Name = "GroupBox11"
        GroupBox11.Size = New Size(188, 49)
        GroupBox11.TabIndex = 83
        GroupBox11.TabStop = False
        GroupBox11.Text = "Dual link option"
        ' 
        ' RadioButton9
        ' 
        RadioButton9.AutoSize = True
        RadioButton9.Font = New Font("Microsoft YaHei UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        RadioButton9.ForeColor = SystemColors.ControlText
        RadioButton9.Location = New Point(18, 21)
        RadioButton9.Name = "RadioButton9"
        RadioButton9.Size = New Size(61, 20)
        RadioButton9.TabIndex = 18
        RadioButton9.TabStop = True
        RadioButton9.Text = "Enable"
        RadioButton9.UseVisualStyleBackColor = True
        ' 
        ' RadioButton10
        ' 
        RadioButton10.AutoSize = True
        RadioButton10.Font = New Font("Microsoft YaHei UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        RadioButton10.ForeColor = SystemColors.ControlText
        RadioButton10.Location = New Point(104, 21)
        RadioButton10.Name = "RadioButton10"
        RadioButton10.Size = New Size(64, 20)
        RadioButton10.TabIndex = 19
        RadioButton10.TabStop = True
        RadioButton10.Text = "Disable"
        RadioButton10.UseVisualStyleBackColor = True
        ' 
        ' GroupBox1
        ' 
        GroupBox1.BackColor = SystemColors.Control
        GroupBox1.Controls.Add(ComboBox11)
        GroupBox1.Font = New Font("Yu Gothic", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        GroupBox1.ForeColor = Color.DarkCyan
        GroupBox1.Location = New Point(9, 19)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New Size(142, 46)
        GroupBox1.TabIndex = 2
        GroupBox1.TabStop = False
        GroupBox1.Text = "Tipo de Conexión"
        ' 
        ' ComboBox11
        ' 
        ComboBox11.FormattingEnabled = True
        ComboBox11.Items.AddRange(New Object() {"Disabled", "Static IP", "DHCP", "DHCP-4G/5G", "PPPoE", "3G Link1", "3G Link2", "DCHP-bkup4G/5G"})
        ComboBox11.Location = New Point(10, 18)
        ComboBox11.Name = "ComboBox11"
        ComboBox11.Size = New Size(106, 22)
        ComboBox11.TabIndex = 3
        ' 
        ' Button5
        ' 
        Button5.BackColor = Color.Transparent
        Button5.BackgroundImage = My.Resources.Resources._61208A
        Button5.BackgroundImageLayout = ImageLayout.Stretch
        Button5.FlatStyle = FlatStyle.Flat
        Button5.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Button5.ForeColor = SystemColors.Window
        Button5.Location = New Point(521, 281)
        Button5.Name = "Button5"
        Button5.Size = New Size(48, 52)
        Button5.TabIndex = 29
        Button5.UseVisualStyleBackColor = False
        ' 
        ' CheckBox23
        ' 
        CheckBox23.AutoSize = True
        CheckBox23.Location = New Point(147, 254)
        CheckBox23.Name = "CheckBox23"
        CheckBox23.Size = New Size(15, 14)
        CheckBox23.TabIndex = 82
        CheckBox23.UseVisualStyleBackColor = True
        CheckBox23.Visible = False
        ' 
        ' CheckBox1
        ' 
        CheckBox1.AutoSize = True
        CheckBox1.Location = New Point(201, 126)
        CheckBox1.Name = "CheckBox1"
        CheckBox1.Size = New Size(15, 14)
        CheckBox1.TabIndex = 81
        CheckBox1.UseVisualStyleBackColor = True
        CheckBox1.Visible = False
        ' 
        ' TextBox48
        ' 
        TextBox48.Location = New Point(79, 85)
        TextBox48.Name = "TextBox48"
        TextBox48.Size = New Size(116, 21)
        TextBox48.TabIndex = 54
        TextBox48.Visible = False
        ' 
        ' Button17
        ' 
        Button17.BackColor = Color.DarkSlateGray
        Button17.FlatStyle = FlatStyle.Flat
        Button17.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Button17.ForeColor = Color.White
        Button17.Location = New Point(316, 306)
        Button17.Name = "Button17"
        Button17.Size = New Size(142, 26)
        Button17.TabIndex = 80
        Button17.Text = "LEER"
        Button17.UseVisualStyleBackColor = False
        ' 
        ' Label73
        ' 
        Label73.AutoSize = True
        Label73.Font = New Font("Microsoft YaHei UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label73.ForeColor = Color.DarkSlateGray
        Label73.Location = New Point(6, 88)
        Label73.Name = "Label73"
        Label73.Size = New Size(68, 16)
        Label73.TabIndex = 55
        Label73.Text = " User Name"
        Label73.Visible = False
        ' 
        ' Button3
        ' 
        Button3.BackColor = Color.DarkSlateGray
        Button3.FlatStyle = FlatStyle.Flat
        Button3.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Button3.ForeColor = Color.White
        Button3.Location = New Point(89, 306)
        Button3.Name = "Button3"
        Button3.Size = New Size(142, 26)
        Button3.TabIndex = 79
        Button3.Text = "CARGAR"
        Button3.UseVisualStyleBackColor = False
        ' 
        ' TextBox47
        ' 
        TextBox47.Location = New Point(79, 121)
        TextBox47.Name = "TextBox47"
        TextBox47.PasswordChar = "*"c
        TextBox47.Size = New Size(116, 21)
        TextBox47.TabIndex = 56
        TextBox47.Visible = False
        ' 
        ' Label72
        ' 
        Label72.AutoSize = True
        Label72.Font = New Font("Microsoft YaHei UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label72.ForeColor = Color.DarkSlateGray
        Label72.Location = New Point(12, 124)
        Label72.Name = "Label72"
        Label72.Size = New Size(58, 16)
        Label72.TabIndex = 57
        Label72.Text = "Password"
        Label72.Visible = False
        ' 
        ' Label66
        ' 
        Label66.AutoSize = True
        Label66.ForeColor = Color.DarkSlateGray
        Label66.Location = New Point(246, 215)
        Label66.Name = "Label66"
        Label66.Size = New Size(59, 16)
        Label66.TabIndex = 76
        Label66.Text = "Detection"
        Label66.Visible = False
        ' 
        ' Label71
        ' 
        Label71.AutoSize = True
        Label71.ForeColor = Color.DarkSlateGray
        Label71.Location = New Point(11, 169)
        Label71.Name = "Label71"
        Label71.Size = New Size(62, 16)
        Label71.TabIndex = 58
        Label71.Text = "Dial String"
        Label71.Visible = False
        ' 
        ' Label62
        ' 
        Label62.AutoSize = True
        Label62.ForeColor = Color.DarkSlateGray
        Label62.Location = New Point(246, 124)
        Label62.Name = "Label62"
        Label62.Size = New Size(149, 16)
        Label62.TabIndex = 75
        Label62.Text = "Backup Detection Server IP"
        Label62.Visible = False
        ' 
        ' ComboBox18
        ' 
        ComboBox18.FormattingEnabled = True
        ComboBox18.Items.AddRange(New Object() {"*99***1#(UMTS/3G/3.5G)", "*99#(UMTS/3G/3.5G/4G)", "#99***3#(LTE/3.75/4G)", "#777(CDMA/EVDO)", "*98*1#(TD-SCDMA)"})
        ComboBox18.Location = New Point(79, 166)
        ComboBox18.Name = "ComboBox18"
        ComboBox18.Size = New Size(116, 24)
        ComboBox18.TabIndex = 59
        ComboBox18.Visible = False
        ' 
        ' TextBox42
        ' 
        TextBox42.Location = New Point(401, 121)
        TextBox42.Name = "TextBox42"
        TextBox42.Size = New Size(145, 21)
        TextBox42.TabIndex = 74
        TextBox42.Visible = False
        ' 
        ' Label70
        ' 
        Label70.AutoSize = True
        Label70.ForeColor = Color.DarkSlateGray
        Label70.Location = New Point(12, 217)
        Label70.Name = "Label70"
        Label70.Size = New Size(32, 16)
        Label70.TabIndex = 60
        Label70.Text = "APN"
        Label70.Visible = False
        ' 
        ' Label63
        ' 
        Label63.AutoSize = True
        Label63.ForeColor = Color.DarkSlateGray
        Label63.Location = New Point(246, 86)
        Label63.Name = "Label63"
        Label63.Size = New Size(150, 16)
        Label63.TabIndex = 73
        Label63.Text = "Primary Detection Server IP"
        Label63.Visible = False
        ' 
        ' TextBox46
        ' 
        TextBox46.Location = New Point(79, 214)
        TextBox46.Name = "TextBox46"
        TextBox46.Size = New Size(116, 21)
        TextBox46.TabIndex = 61
        TextBox46.Visible = False
        ' 
        ' TextBox43
        ' 
        TextBox43.Location = New Point(401, 83)
        TextBox43.Name = "TextBox43"
        TextBox43.Size = New Size(145, 21)
        TextBox43.TabIndex = 72
        TextBox43.Visible = False
        ' 
        ' TextBox45
        ' 
        TextBox45.Location = New Point(79, 249)
        TextBox45.Name = "TextBox45"
        TextBox45.PasswordChar = "*"c
        TextBox45.Size = New Size(62, 21)
        TextBox45.TabIndex = 62
        TextBox45.Visible = False
        ' 
        ' Label64
        ' 
        Label64.AutoSize = True
        Label64.ForeColor = Color.DarkSlateGray
        Label64.Location = New Point(421, 249)
        Label64.Name = "Label64"
        Label64.Size = New Size(27, 16)
        Label64.TabIndex = 71
        Label64.Text = "Seg"
        Label64.Visible = False
        ' 
        ' Label69
        ' 
        Label69.AutoSize = True
        Label69.ForeColor = Color.DarkSlateGray
        Label69.Location = New Point(12, 252)
        Label69.Name = "Label69"
        Label69.Size = New Size(27, 16)
        Label69.TabIndex = 63
        Label69.Text = "PIN"
        Label69.Visible = False
        ' 
        ' TextBox44
        ' 
        TextBox44.Location = New Point(354, 246)
        TextBox44.Name = "TextBox44"
        TextBox44.Size = New Size(62, 21)
        TextBox44.TabIndex = 70
        TextBox44.Visible = False
        ' 
        ' Label65
        ' 
        Label65.AutoSize = True
        Label65.ForeColor = Color.DarkSlateGray
        Label65.Location = New Point(246, 247)
        Label65.Name = "Label65"
        Label65.Size = New Size(101, 16)
        Label65.TabIndex = 69
        Label65.Text = "Detection Interval"
        Label65.Visible = False
        ' 
        ' Label68
        ' 
        Label68.AutoSize = True
        Label68.ForeColor = Color.DarkSlateGray
        Label68.Location = New Point(246, 169)
        Label68.Name = "Label68"
        Label68.Size = New Size(97, 16)
        Label68.TabIndex = 65
        Label68.Text = "Connection Type"
        Label68.Visible = False
        ' 
        ' Label67
        ' 
        Label67.AutoSize = True
        Label67.ForeColor = Color.DarkSlateGray
        Label67.Location = New Point(246, 199)
        Label67.Name = "Label67"
        Label67.Size = New Size(72, 16)
        Label67.TabIndex = 68
        Label67.Text = "Keep Online"
        Label67.Visible = False
        ' 
        ' ComboBox17
        ' 
        ComboBox17.FormattingEnabled = True
        ComboBox17.Items.AddRange(New Object() {"Auto", "Force 3G", "Force 2G", "Prefer 3G", "Prefer 2G", "Only 2G/3G", "Force 4G", "Only 4G/3G/2G"})
        ComboBox17.Location = New Point(354, 166)
        ComboBox17.Name = "ComboBox17"
        ComboBox17.Size = New Size(94, 24)
        ComboBox17.TabIndex = 66
        ComboBox17.Visible = False
        ' 
        ' ComboBox16
        ' 
        ComboBox16.FormattingEnabled = True
        ComboBox16.Items.AddRange(New Object() {"None", "Ping", "Route", "TCP"})
        ComboBox16.Location = New Point(354, 205)
        ComboBox16.Name = "ComboBox16"
        ComboBox16.Size = New Size(94, 24)
        ComboBox16.TabIndex = 67
        ComboBox16.Visible = False
        ' 
        ' TabPage8
        ' 
        TabPage8.Controls.Add(GroupBox14)
        TabPage8.Controls.Add(GroupBox17)
        TabPage8.Controls.Add(GroupBox15)
        TabPage8.Controls.Add(GroupBox2)
        TabPage8.Location = New Point(4, 25)
        TabPage8.Name = "TabPage8"
        TabPage8.Padding = New Padding(3)
        TabPage8.Size = New Size(578, 336)
        TabPage8.TabIndex = 1
        TabPage8.Text = "SetUp2"
        TabPage8.UseVisualStyleBackColor = True
        ' 
        ' GroupBox14
        ' 
        GroupBox14.BackColor = SystemColors.Control
        GroupBox14.Controls.Add(CheckBox28)
        GroupBox14.Font = New Font("Yu Gothic", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        GroupBox14.ForeColor = Color.DarkCyan
        GroupBox14.Location = New Point(329, 45)
        GroupBox14.Name = "GroupBox14"
        GroupBox14.Size = New Size(189, 58)
        GroupBox14.TabIndex = 78
        GroupBox14.TabStop = False
        GroupBox14.Text = "WAN Port"
        GroupBox14.Visible = False
        ' 
        ' CheckBox28
        ' 
        CheckBox28.AutoSize = True
        CheckBox28.Font = New Font("Microsoft YaHei UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        CheckBox28.ForeColor = SystemColors.WindowText
        CheckBox28.Location = New Point(15, 24)
        CheckBox28.Name = "CheckBox28"
        CheckBox28.Size = New Size(170, 20)
        CheckBox28.TabIndex = 2
        CheckBox28.Text = "Assign WAN Port to Switch"
        CheckBox28.UseVisualStyleBackColor = True
        ' 
        ' GroupBox17
        ' 
        GroupBox17.BackColor = SystemColors.Control
        GroupBox17.Controls.Add(RadioButton7)
        GroupBox17.Controls.Add(RadioButton8)
        GroupBox17.Font = New Font("Yu Gothic", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        GroupBox17.ForeColor = Color.DarkCyan
        GroupBox17.Location = New Point(15, 101)
        GroupBox17.Name = "GroupBox17"
        GroupBox17.Size = New Size(189, 58)
        GroupBox17.TabIndex = 77
        GroupBox17.TabStop = False
        GroupBox17.Text = "Enable Dial Failure to Restart"
        GroupBox17.Visible = False
        ' 
        ' RadioButton7
        ' 
        RadioButton7.AutoSize = True
        RadioButton7.Font = New Font("Microsoft YaHei UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        RadioButton7.ForeColor = SystemColors.ControlText
        RadioButton7.Location = New Point(17, 25)
        RadioButton7.Name = "RadioButton7"
        RadioButton7.Size = New Size(61, 20)
        RadioButton7.TabIndex = 18
        RadioButton7.TabStop = True
        RadioButton7.Text = "Enable"
        RadioButton7.UseVisualStyleBackColor = True
        ' 
        ' RadioButton8
        ' 
        RadioButton8.AutoSize = True
        RadioButton8.Font = New Font("Microsoft YaHei UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        RadioButton8.ForeColor = SystemColors.ControlText
        RadioButton8.Location = New Point(95, 25)
        RadioButton8.Name = "RadioButton8"
        RadioButton8.Size = New Size(64, 20)
        RadioButton8.TabIndex = 19
        RadioButton8.TabStop = True
        RadioButton8.Text = "Disable"
        RadioButton8.UseVisualStyleBackColor = True
        ' 
        ' GroupBox15
        ' 
        GroupBox15.BackColor = SystemColors.Control
        GroupBox15.Controls.Add(TextBox36)
        GroupBox15.Controls.Add(TextBox37)
        GroupBox15.Controls.Add(Label56)
        GroupBox15.Controls.Add(TextBox38)
        GroupBox15.Controls.Add(TextBox39)
        GroupBox15.Controls.Add(Label57)
        GroupBox15.Controls.Add(Label58)
        GroupBox15.Controls.Add(Label59)
        GroupBox15.Controls.Add(TextBox40)
        GroupBox15.Controls.Add(Label60)
        GroupBox15.Controls.Add(Label61)
        GroupBox15.Controls.Add(TextBox41)
        GroupBox15.Font = New Font("Yu Gothic", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        GroupBox15.ForeColor = Color.DarkSlateGray
        GroupBox15.Location = New Point(6, 175)
        GroupBox15.Name = "GroupBox15"
        GroupBox15.Size = New Size(566, 136)
        GroupBox15.TabIndex = 64
        GroupBox15.TabStop = False
        GroupBox15.Visible = False
        ' 
        ' TextBox36
        ' 
        TextBox36.Location = New Point(377, 17)
        TextBox36.Name = "TextBox36"
        TextBox36.Size = New Size(177, 25)
        TextBox36.TabIndex = 3
        ' 
        ' TextBox37
        ' 
        TextBox37.Location = New Point(377, 55)
        TextBox37.Name = "TextBox37"
        TextBox37.Size = New Size(177, 25)
        TextBox37.TabIndex = 4
        ' 
        ' Label56
        ' 
        Label56.AutoSize = True
        Label56.Location = New Point(289, 58)
        Label56.Name = "Label56"
        Label56.Size = New Size(69, 14)
        Label56.TabIndex = 37
        Label56.Text = "Static DNS2"
        ' 
        ' TextBox38
        ' 
        TextBox38.Location = New Point(100, 55)
        TextBox38.Name = "TextBox38"
        TextBox38.Size = New Size(177, 25)
        TextBox38.TabIndex = 2
        ' 
        ' TextBox39
        ' 
        TextBox39.Location = New Point(377, 97)
        TextBox39.Name = "TextBox39"
        TextBox39.Size = New Size(177, 25)
        TextBox39.TabIndex = 5
        ' 
        ' Label57
        ' 
        Label57.AutoSize = True
        Label57.Location = New Point(289, 100)
        Label57.Name = "Label57"
        Label57.Size = New Size(69, 14)
        Label57.TabIndex = 38
        Label57.Text = "Static DNS3"
        ' 
        ' Label58
        ' 
        Label58.AutoSize = True
        Label58.Location = New Point(289, 20)
        Label58.Name = "Label58"
        Label58.Size = New Size(69, 14)
        Label58.TabIndex = 36
        Label58.Text = "Static DNS1"
        ' 
        ' Label59
        ' 
        Label59.AutoSize = True
        Label59.Location = New Point(6, 58)
        Label59.Name = "Label59"
        Label59.Size = New Size(51, 14)
        Label59.TabIndex = 35
        Label59.Text = "Gateway"
        ' 
        ' TextBox40
        ' 
        TextBox40.Location = New Point(100, 97)
        TextBox40.Name = "TextBox40"
        TextBox40.Size = New Size(177, 25)
        TextBox40.TabIndex = 1
        ' 
        ' Label60
        ' 
        Label60.AutoSize = True
        Label60.Location = New Point(6, 100)
        Label60.Name = "Label60"
        Label60.Size = New Size(73, 14)
        Label60.TabIndex = 34
        Label60.Text = "Subnet Mask"
        ' 
        ' Label61
        ' 
        Label61.AutoSize = True
        Label61.Location = New Point(6, 20)
        Label61.Name = "Label61"
        Label61.Size = New Size(88, 14)
        Label61.TabIndex = 31
        Label61.Text = "WAN IP address"
        ' 
        ' TextBox41
        ' 
        TextBox41.Location = New Point(100, 15)
        TextBox41.Name = "TextBox41"
        TextBox41.Size = New Size(177, 25)
        TextBox41.TabIndex = 0
        ' 
        ' GroupBox2
        ' 
        GroupBox2.BackColor = SystemColors.Control
        GroupBox2.Controls.Add(CheckBox5)
        GroupBox2.Controls.Add(CheckBox6)
        GroupBox2.Font = New Font("Yu Gothic", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        GroupBox2.ForeColor = Color.DarkCyan
        GroupBox2.Location = New Point(15, 17)
        GroupBox2.Name = "GroupBox2"
        GroupBox2.Size = New Size(148, 58)
        GroupBox2.TabIndex = 3
        GroupBox2.TabStop = False
        GroupBox2.Text = "STP"
        GroupBox2.Visible = False
        ' 
        ' CheckBox5
        ' 
        CheckBox5.AutoSize = True
        CheckBox5.Font = New Font("Microsoft YaHei UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        CheckBox5.ForeColor = SystemColors.WindowText
        CheckBox5.Location = New Point(16, 29)
        CheckBox5.Name = "CheckBox5"
        CheckBox5.Size = New Size(62, 20)
        CheckBox5.TabIndex = 1
        CheckBox5.Text = "Enable"
        CheckBox5.UseVisualStyleBackColor = True
        ' 
        ' CheckBox6
        ' 
        CheckBox6.AutoSize = True
        CheckBox6.Font = New Font("Microsoft YaHei UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        CheckBox6.ForeColor = SystemColors.WindowText
        CheckBox6.Location = New Point(85, 28)
        CheckBox6.Name = "CheckBox6"
        CheckBox6.Size = New Size(65, 20)
        CheckBox6.TabIndex = 0
        CheckBox6.Text = "Disable"
        CheckBox6.UseVisualStyleBackColor = True
        ' 
        ' TabPage9
        ' 
        TabPage9.Controls.Add(GroupBox19)
        TabPage9.Controls.Add(GroupBox20)
        TabPage9.Controls.Add(GroupBox18)
        TabPage9.Controls.Add(GroupBox16)
        TabPage9.Controls.Add(CheckBox29)
        TabPage9.Controls.Add(CheckBox30)
        TabPage9.Controls.Add(TextBox27)
        TabPage9.Controls.Add(Label37)
        TabPage9.Controls.Add(TextBox28)
        TabPage9.Controls.Add(Label38)
        TabPage9.Controls.Add(Label39)
        TabPage9.Controls.Add(Label40)
        TabPage9.Controls.Add(ComboBox13)
        TabPage9.Controls.Add(Label42)
        TabPage9.Controls.Add(TextBox30)
        TabPage9.Controls.Add(TextBox32)
        TabPage9.Controls.Add(Label45)
        TabPage9.Controls.Add(Label47)
        TabPage9.Controls.Add(Label48)
        TabPage9.Controls.Add(ComboBox14)
        TabPage9.Controls.Add(ComboBox15)
        TabPage9.Location = New Point(4, 25)
        TabPage9.Name = "TabPage9"
        TabPage9.Size = New Size(578, 336)
        TabPage9.TabIndex = 2
        TabPage9.Text = "Bkup WAN Connection Type"
        TabPage9.UseVisualStyleBackColor = True
        ' 
        ' GroupBox19
        ' 
        GroupBox19.BackColor = SystemColors.Control
        GroupBox19.Controls.Add(RadioButton13)
        GroupBox19.Controls.Add(RadioButton14)
        GroupBox19.Font = New Font("Yu Gothic", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        GroupBox19.ForeColor = Color.DarkCyan
        GroupBox19.Location = New Point(386, 13)
        GroupBox19.Name = "GroupBox19"
        GroupBox19.Size = New Size(174, 46)
        GroupBox19.TabIndex = 110
        GroupBox19.TabStop = False
        GroupBox19.Text = "Enable Dial Failure to Restart"
        GroupBox19.Visible = False
        ' 
        ' RadioButton13
        ' 
        RadioButton13.AutoSize = True
        RadioButton13.Font = New Font("Microsoft YaHei UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        RadioButton13.ForeColor = SystemColors.ControlText
        RadioButton13.Location = New Point(7, 21)
        RadioButton13.Name = "RadioButton13"
        RadioButton13.Size = New Size(61, 20)
        RadioButton13.TabIndex = 18
        RadioButton13.TabStop = True
        RadioButton13.Text = "Enable"
        RadioButton13.UseVisualStyleBackColor = True
        ' 
        ' RadioButton14
        ' 
        RadioButton14.AutoSize = True
        RadioButton14.Font = New Font("Microsoft YaHei UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        RadioButton14.ForeColor = SystemColors.ControlText
        RadioButton14.Location = New Point(83, 21)
        RadioButton14.Name = "RadioButton14"
        RadioButton14.Size = New Size(64, 20)
        RadioButton14.TabIndex = 19
        RadioButton14.TabStop = True
        RadioButton14.Text = "Disable"
        RadioButton14.UseVisualStyleBackColor = True
        ' 
        ' GroupBox20
        ' 
        GroupBox20.BackColor = SystemColors.Control
        GroupBox20.Controls.Add(CheckBox31)
        GroupBox20.Controls.Add(CheckBox32)
        GroupBox20.Font = New Font("Yu Gothic", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        GroupBox20.ForeColor = Color.DarkCyan
        GroupBox20.Location = New Point(199, 13)
        GroupBox20.Name = "GroupBox20"
        GroupBox20.Size = New Size(145, 46)
        GroupBox20.TabIndex = 109
        GroupBox20.TabStop = False
        GroupBox20.Text = "STP"
        GroupBox20.Visible = False
        ' 
        ' CheckBox31
        ' 
        CheckBox31.AutoSize = True
        CheckBox31.Font = New Font("Microsoft YaHei UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        CheckBox31.ForeColor = SystemColors.WindowText
        CheckBox31.Location = New Point(6, 19)
        CheckBox31.Name = "CheckBox31"
        CheckBox31.Size = New Size(62, 20)
        CheckBox31.TabIndex = 1
        CheckBox31.Text = "Enable"
        CheckBox31.UseVisualStyleBackColor = True
        ' 
        ' CheckBox32
        ' 
        CheckBox32.AutoSize = True
        CheckBox32.Font = New Font("Microsoft YaHei UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        CheckBox32.ForeColor = SystemColors.WindowText
        CheckBox32.Location = New Point(80, 19)
        CheckBox32.Name = "CheckBox32"
        CheckBox32.Size = New Size(65, 20)
        CheckBox32.TabIndex = 0
        CheckBox32.Text = "Disable"
        CheckBox32.UseVisualStyleBackColor = True
        ' 
        ' GroupBox18
        ' 
        GroupBox18.BackColor = SystemColors.Control
        GroupBox18.Controls.Add(TextBox34)
        GroupBox18.Controls.Add(TextBox35)
        GroupBox18.Controls.Add(Label49)
        GroupBox18.Controls.Add(TextBox49)
        GroupBox18.Controls.Add(TextBox52)
        GroupBox18.Controls.Add(Label54)
        GroupBox18.Controls.Add(Label50)
        GroupBox18.Controls.Add(Label51)
        GroupBox18.Controls.Add(TextBox50)
        GroupBox18.Controls.Add(Label52)
        GroupBox18.Controls.Add(Label53)
        GroupBox18.Controls.Add(TextBox51)
        GroupBox18.Font = New Font("Yu Gothic", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        GroupBox18.ForeColor = Color.DarkSlateGray
        GroupBox18.Location = New Point(3, 202)
        GroupBox18.Name = "GroupBox18"
        GroupBox18.Size = New Size(572, 126)
        GroupBox18.TabIndex = 108
        GroupBox18.TabStop = False
        GroupBox18.Visible = False
        ' 
        ' TextBox34
        ' 
        TextBox34.Location = New Point(395, 17)
        TextBox34.Name = "TextBox34"
        TextBox34.Size = New Size(163, 25)
        TextBox34.TabIndex = 3
        ' 
        ' TextBox35
        ' 
        TextBox35.Location = New Point(395, 56)
        TextBox35.Name = "TextBox35"
        TextBox35.Size = New Size(162, 25)
        TextBox35.TabIndex = 4
        ' 
        ' Label49
        ' 
        Label49.AutoSize = True
        Label49.Location = New Point(311, 59)
        Label49.Name = "Label49"
        Label49.Size = New Size(69, 14)
        Label49.TabIndex = 37
        Label49.Text = "Static DNS2"
        ' 
        ' TextBox49
        ' 
        TextBox49.Location = New Point(102, 56)
        TextBox49.Name = "TextBox49"
        TextBox49.Size = New Size(177, 25)
        TextBox49.TabIndex = 2
        ' 
        ' TextBox52
        ' 
        TextBox52.Location = New Point(395, 93)
        TextBox52.Name = "TextBox52"
        TextBox52.Size = New Size(162, 25)
        TextBox52.TabIndex = 5
        ' 
        ' Label54
        ' 
        Label54.AutoSize = True
        Label54.Location = New Point(312, 96)
        Label54.Name = "Label54"
        Label54.Size = New Size(69, 14)
        Label54.TabIndex = 38
        Label54.Text = "Static DNS3"
        ' 
        ' Label50
        ' 
        Label50.AutoSize = True
        Label50.Location = New Point(311, 20)
        Label50.Name = "Label50"
        Label50.Size = New Size(69, 14)
        Label50.TabIndex = 36
        Label50.Text = "Static DNS1"
        ' 
        ' Label51
        ' 
        Label51.AutoSize = True
        Label51.Location = New Point(4, 59)
        Label51.Name = "Label51"
        Label51.Size = New Size(51, 14)
        Label51.TabIndex = 35
        Label51.Text = "Gateway"
        ' 
        ' TextBox50
        ' 
        TextBox50.Location = New Point(102, 93)
        TextBox50.Name = "TextBox50"
        TextBox50.Size = New Size(177, 25)
        TextBox50.TabIndex = 1
        ' 
        ' Label52
        ' 
        Label52.AutoSize = True
        Label52.Location = New Point(4, 96)
        Label52.Name = "Label52"
        Label52.Size = New Size(73, 14)
        Label52.TabIndex = 34
        Label52.Text = "Subnet Mask"
        ' 
        ' Label53
        ' 
        Label53.AutoSize = True
        Label53.Location = New Point(4, 20)
        Label53.Name = "Label53"
        Label53.Size = New Size(88, 14)
        Label53.TabIndex = 31
        Label53.Text = "WAN IP address"
        ' 
        ' TextBox51
        ' 
        TextBox51.Location = New Point(102, 17)
        TextBox51.Name = "TextBox51"
        TextBox51.Size = New Size(177, 25)
        TextBox51.TabIndex = 0
        ' 
        ' GroupBox16
        ' 
        GroupBox16.BackColor = SystemColors.Control
        GroupBox16.Controls.Add(ComboBox12)
        GroupBox16.Font = New Font("Yu Gothic", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        GroupBox16.ForeColor = Color.DarkCyan
        GroupBox16.Location = New Point(10, 13)
        GroupBox16.Name = "GroupBox16"
        GroupBox16.Size = New Size(142, 46)
        GroupBox16.TabIndex = 83
        GroupBox16.TabStop = False
        GroupBox16.Text = "Tipo de Conexión"
        GroupBox16.Visible = False
        ' 
        ' ComboBox12
        ' 
        ComboBox12.FormattingEnabled = True
        ComboBox12.Items.AddRange(New Object() {"Disabled", "Static IP", "DHCP", "DHCP-bkup4G/5G", "PPPoE", "3G Link1", "3G Link2"})
        ComboBox12.Location = New Point(10, 18)
        ComboBox12.Name = "ComboBox12"
        ComboBox12.Size = New Size(106, 22)
        ComboBox12.TabIndex = 3
        ' 
        ' CheckBox29
        ' 
        CheckBox29.AutoSize = True
        CheckBox29.Location = New Point(267, 172)
        CheckBox29.Name = "CheckBox29"
        CheckBox29.Size = New Size(15, 14)
        CheckBox29.TabIndex = 107
        CheckBox29.UseVisualStyleBackColor = True
        CheckBox29.Visible = False
        ' 
        ' CheckBox30
        ' 
        CheckBox30.AutoSize = True
        CheckBox30.Location = New Point(425, 80)
        CheckBox30.Name = "CheckBox30"
        CheckBox30.Size = New Size(15, 14)
        CheckBox30.TabIndex = 106
        CheckBox30.UseVisualStyleBackColor = True
        CheckBox30.Visible = False
        ' 
        ' TextBox27
        ' 
        TextBox27.Location = New Point(77, 75)
        TextBox27.Name = "TextBox27"
        TextBox27.Size = New Size(116, 21)
        TextBox27.TabIndex = 84
        TextBox27.Visible = False
        ' 
        ' Label37
        ' 
        Label37.AutoSize = True
        Label37.Font = New Font("Microsoft YaHei UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label37.ForeColor = Color.DarkSlateGray
        Label37.Location = New Point(3, 78)
        Label37.Name = "Label37"
        Label37.Size = New Size(68, 16)
        Label37.TabIndex = 85
        Label37.Text = " User Name"
        Label37.Visible = False
        ' 
        ' TextBox28
        ' 
        TextBox28.Location = New Point(303, 75)
        TextBox28.Name = "TextBox28"
        TextBox28.PasswordChar = "*"c
        TextBox28.Size = New Size(116, 21)
        TextBox28.TabIndex = 86
        TextBox28.Visible = False
        ' 
        ' Label38
        ' 
        Label38.AutoSize = True
        Label38.Font = New Font("Microsoft YaHei UI", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label38.ForeColor = Color.DarkSlateGray
        Label38.Location = New Point(235, 78)
        Label38.Name = "Label38"
        Label38.Size = New Size(58, 16)
        Label38.TabIndex = 87
        Label38.Text = "Password"
        Label38.Visible = False
        ' 
        ' Label39
        ' 
        Label39.AutoSize = True
        Label39.ForeColor = Color.DarkSlateGray
        Label39.Location = New Point(335, 172)
        Label39.Name = "Label39"
        Label39.Size = New Size(59, 16)
        Label39.TabIndex = 105
        Label39.Text = "Detection"
        Label39.Visible = False
        ' 
        ' Label40
        ' 
        Label40.AutoSize = True
        Label40.ForeColor = Color.DarkSlateGray
        Label40.Location = New Point(9, 122)
        Label40.Name = "Label40"
        Label40.Size = New Size(62, 16)
        Label40.TabIndex = 88
        Label40.Text = "Dial String"
        Label40.Visible = False
        ' 
        ' ComboBox13
        ' 
        ComboBox13.FormattingEnabled = True
        ComboBox13.Items.AddRange(New Object() {"*99***1#(UMTS/3G/3.5G)", "*99#(UMTS/3G/3.5G/4G)", "#99***3#(LTE/3.75/4G)", "#777(CDMA/EVDO)", "*98*1#(TD-SCDMA)"})
        ComboBox13.Location = New Point(77, 119)
        ComboBox13.Name = "ComboBox13"
        ComboBox13.Size = New Size(86, 24)
        ComboBox13.TabIndex = 89
        ComboBox13.Visible = False
        ' 
        ' Label42
        ' 
        Label42.AutoSize = True
        Label42.ForeColor = Color.DarkSlateGray
        Label42.Location = New Point(9, 170)
        Label42.Name = "Label42"
        Label42.Size = New Size(32, 16)
        Label42.TabIndex = 90
        Label42.Text = "APN"
        Label42.Visible = False
        ' 
        ' TextBox30
        ' 
        TextBox30.Location = New Point(47, 167)
        TextBox30.Name = "TextBox30"
        TextBox30.Size = New Size(116, 21)
        TextBox30.TabIndex = 91
        TextBox30.Visible = False
        ' 
        ' TextBox32
        ' 
        TextBox32.Location = New Point(199, 167)
        TextBox32.Name = "TextBox32"
        TextBox32.PasswordChar = "*"c
        TextBox32.Size = New Size(62, 21)
        TextBox32.TabIndex = 92
        TextBox32.Visible = False
        ' 
        ' Label45
        ' 
        Label45.AutoSize = True
        Label45.ForeColor = Color.DarkSlateGray
        Label45.Location = New Point(166, 170)
        Label45.Name = "Label45"
        Label45.Size = New Size(27, 16)
        Label45.TabIndex = 93
        Label45.Text = "PIN"
        Label45.Visible = False
        ' 
        ' Label47
        ' 
        Label47.AutoSize = True
        Label47.ForeColor = Color.DarkSlateGray
        Label47.Location = New Point(326, 119)
        Label47.Name = "Label47"
        Label47.Size = New Size(97, 16)
        Label47.TabIndex = 94
        Label47.Text = "Connection Type"
        Label47.Visible = False
        ' 
        ' Label48
        ' 
        Label48.AutoSize = True
        Label48.ForeColor = Color.DarkSlateGray
        Label48.Location = New Point(326, 156)
        Label48.Name = "Label48"
        Label48.Size = New Size(72, 16)
        Label48.TabIndex = 97
        Label48.Text = "Keep Online"
        Label48.Visible = False
        ' 
        ' ComboBox14
        ' 
        ComboBox14.FormattingEnabled = True
        ComboBox14.Items.AddRange(New Object() {"Auto", "Force 3G", "Force 2G", "Prefer 3G", "Prefer 2G", "Only 2G/3G", "Force 4G", "Only 4G/3G/2G"})
        ComboBox14.Location = New Point(443, 114)
        ComboBox14.Name = "ComboBox14"
        ComboBox14.Size = New Size(94, 24)
        ComboBox14.TabIndex = 95
        ComboBox14.Visible = False
        ' 
        ' ComboBox15
        ' 
        ComboBox15.FormattingEnabled = True
        ComboBox15.Items.AddRange(New Object() {"None", "Ping", "Route", "TCP"})
        ComboBox15.Location = New Point(443, 156)
        ComboBox15.Name = "ComboBox15"
        ComboBox15.Size = New Size(94, 24)
        ComboBox15.TabIndex = 96
        ComboBox15.Visible = False
        ' 
        ' TabPage6
        ' 
        TabPage6.BackColor = Color.White
        TabPage6.Controls.Add(ProgressBar10)
        TabPage6.Controls.Add(ProgressBar11)
        TabPage6.Controls.Add(Button18)
        TabPage6.Controls.Add(GroupBox8)
        TabPage6.Controls.Add(Button12)
        TabPage6.Controls.Add(CheckBox22)
        TabPage6.Controls.Add(CheckBox21)
        TabPage6.Controls.Add(Label14)
        TabPage6.Controls.Add(Button13)
        TabPage6.Font = New Font("Yu Gothic", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        TabPage6.ForeColor = Color.DarkSlateGray
        TabPage6.Location = New Point(4, 28)
        TabPage6.Name = "TabPage6"
        TabPage6.Padding = New Padding(3)
        TabPage6.Size = New Size(592, 371)
        TabPage6.TabIndex = 5
        TabPage6.Text = "Serial APP"
        ' 
        ' Button18
        ' 
        Button18.BackColor = Color.DarkSlateGray
        Button18.FlatStyle = FlatStyle.Flat
        Button18.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Button18.ForeColor = Color.White
        Button18.Location = New Point(363, 339)
        Button18.Name = "Button18"
        Button18.Size = New Size(142, 26)
        Button18.TabIndex = 28
        Button18.Text = "LEER"
        Button18.UseVisualStyleBackColor = False
        ' 
        ' GroupBox8
        ' 
        GroupBox8.BackColor = SystemColors.Control
        GroupBox8.Controls.Add(TextBox24)
        GroupBox8.Controls.Add(Label34)
        GroupBox8.Controls.Add(Label15)
        GroupBox8.Controls.Add(ComboBox4)
        GroupBox8.Controls.Add(Label16)
        GroupBox8.Controls.Add(ComboBox5)
        GroupBox8.Controls.Add(Label17)
        GroupBox8.Controls.Add(ComboBox6)
        GroupBox8.Controls.Add(Label18)
        GroupBox8.Controls.Add(ComboBox7)
        GroupBox8.Controls.Add(Label19)
        GroupBox8.Controls.Add(ComboBox8)
        GroupBox8.Font = New Font("Yu Gothic", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        GroupBox8.ForeColor = Color.DarkCyan
        GroupBox8.Location = New Point(29, 70)
        GroupBox8.Name = "GroupBox8"
        GroupBox8.Size = New Size(538, 227)
        GroupBox8.TabIndex = 27
        GroupBox8.TabStop = False
        GroupBox8.Text = "Serial App"
        GroupBox8.Visible = False
        ' 
        ' TextBox24
        ' 
        TextBox24.Location = New Point(342, 163)
        TextBox24.Name = "TextBox24"
        TextBox24.Size = New Size(100, 25)
        TextBox24.TabIndex = 26
        ' 
        ' Label34
        ' 
        Label34.AutoSize = True
        Label34.Font = New Font("Yu Gothic", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label34.ForeColor = Color.DarkSlateGray
        Label34.Location = New Point(264, 166)
        Label34.Name = "Label34"
        Label34.Size = New Size(63, 14)
        Label34.TabIndex = 25
        Label34.Text = "Listen Port"
        ' 
        ' Label15
        ' 
        Label15.AutoSize = True
        Label15.Font = New Font("Yu Gothic", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label15.ForeColor = Color.DarkSlateGray
        Label15.Location = New Point(17, 47)
        Label15.Name = "Label15"
        Label15.Size = New Size(52, 14)
        Label15.TabIndex = 3
        Label15.Text = "Baudrate"
        ' 
        ' ComboBox4
        ' 
        ComboBox4.FormattingEnabled = True
        ComboBox4.Items.AddRange(New Object() {"110", "300", "1200", "2400", "4800", "9600", "19200", "38400", "57600", "115200"})
        ComboBox4.Location = New Point(90, 44)
        ComboBox4.Name = "ComboBox4"
        ComboBox4.Size = New Size(120, 22)
        ComboBox4.TabIndex = 4
        ' 
        ' Label16
        ' 
        Label16.AutoSize = True
        Label16.Font = New Font("Yu Gothic", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label16.ForeColor = Color.DarkSlateGray
        Label16.Location = New Point(17, 104)
        Label16.Name = "Label16"
        Label16.Size = New Size(44, 14)
        Label16.TabIndex = 5
        Label16.Text = "Databit"
        ' 
        ' ComboBox5
        ' 
        ComboBox5.FormattingEnabled = True
        ComboBox5.Items.AddRange(New Object() {"8", "7", "6", "5"})
        ComboBox5.Location = New Point(90, 101)
        ComboBox5.Name = "ComboBox5"
        ComboBox5.Size = New Size(120, 22)
        ComboBox5.TabIndex = 6
        ' 
        ' Label17
        ' 
        Label17.AutoSize = True
        Label17.Font = New Font("Yu Gothic", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label17.ForeColor = Color.DarkSlateGray
        Label17.Location = New Point(18, 166)
        Label17.Name = "Label17"
        Label17.Size = New Size(43, 14)
        Label17.TabIndex = 7
        Label17.Text = "Stopbit"
        ' 
        ' ComboBox6
        ' 
        ComboBox6.FormattingEnabled = True
        ComboBox6.Items.AddRange(New Object() {"1", "2"})
        ComboBox6.Location = New Point(91, 163)
        ComboBox6.Name = "ComboBox6"
        ComboBox6.Size = New Size(120, 22)
        ComboBox6.TabIndex = 8
        ' 
        ' Label18
        ' 
        Label18.AutoSize = True
        Label18.Font = New Font("Yu Gothic", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label18.ForeColor = Color.DarkSlateGray
        Label18.Location = New Point(264, 47)
        Label18.Name = "Label18"
        Label18.Size = New Size(36, 14)
        Label18.TabIndex = 9
        Label18.Text = "Parity"
        ' 
        ' ComboBox7
        ' 
        ComboBox7.FormattingEnabled = True
        ComboBox7.Items.AddRange(New Object() {"None", "Odd", "Even"})
        ComboBox7.Location = New Point(342, 44)
        ComboBox7.Name = "ComboBox7"
        ComboBox7.Size = New Size(120, 22)
        ComboBox7.TabIndex = 10
        ' 
        ' Label19
        ' 
        Label19.AutoSize = True
        Label19.Font = New Font("Yu Gothic", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        Label19.ForeColor = Color.DarkSlateGray
        Label19.Location = New Point(264, 104)
        Label19.Name = "Label19"
        Label19.Size = New Size(72, 14)
        Label19.TabIndex = 11
        Label19.Text = "Flow Control"
        ' 
        ' ComboBox8
        ' 
        ComboBox8.FormattingEnabled = True
        ComboBox8.Items.AddRange(New Object() {"None", "Hardware", "Software"})
        ComboBox8.Location = New Point(342, 101)
        ComboBox8.Name = "ComboBox8"
        ComboBox8.Size = New Size(120, 22)
        ComboBox8.TabIndex = 12
        ' 
        ' Button12
        ' 
        Button12.BackColor = Color.DarkSlateGray
        Button12.FlatStyle = FlatStyle.Flat
        Button12.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Button12.ForeColor = Color.White
        Button12.Location = New Point(89, 339)
        Button12.Name = "Button12"
        Button12.Size = New Size(142, 26)
        Button12.TabIndex = 25
        Button12.Text = "CARGAR"
        Button12.UseVisualStyleBackColor = False
        ' 
        ' CheckBox22
        ' 
        CheckBox22.AutoSize = True
        CheckBox22.Font = New Font("Yu Gothic", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        CheckBox22.ForeColor = Color.DarkSlateGray
        CheckBox22.Location = New Point(338, 32)
        CheckBox22.Name = "CheckBox22"
        CheckBox22.Size = New Size(64, 18)
        CheckBox22.TabIndex = 2
        CheckBox22.Text = "Disable"
        CheckBox22.UseVisualStyleBackColor = True
        ' 
        ' CheckBox21
        ' 
        CheckBox21.AutoSize = True
        CheckBox21.Font = New Font("Yu Gothic", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        CheckBox21.ForeColor = Color.DarkSlateGray
        CheckBox21.Location = New Point(241, 32)
        CheckBox21.Name = "CheckBox21"
        CheckBox21.Size = New Size(60, 18)
        CheckBox21.TabIndex = 1
        CheckBox21.Text = "Enable"
        CheckBox21.UseVisualStyleBackColor = True
        ' 
        ' Label14
        ' 
        Label14.AutoSize = True
        Label14.Font = New Font("Yu Gothic", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label14.ForeColor = Color.DarkCyan
        Label14.Location = New Point(117, 33)
        Label14.Name = "Label14"
        Label14.Size = New Size(106, 14)
        Label14.TabIndex = 0
        Label14.Text = "Serial Applications"
        ' 
        ' Button13
        ' 
        Button13.BackColor = Color.Transparent
        Button13.BackgroundImage = My.Resources.Resources._61208A
        Button13.BackgroundImageLayout = ImageLayout.Stretch
        Button13.FlatStyle = FlatStyle.Flat
        Button13.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Button13.ForeColor = Color.White
        Button13.Location = New Point(543, 318)
        Button13.Name = "Button13"
        Button13.Size = New Size(48, 52)
        Button13.TabIndex = 26
        Button13.UseVisualStyleBackColor = False
        ' 
        ' TabPage10
        ' 
        TabPage10.BackColor = SystemColors.Window
        TabPage10.Controls.Add(ProgressBar12)
        TabPage10.Controls.Add(ProgressBar13)
        TabPage10.Controls.Add(Button27)
        TabPage10.Controls.Add(Button24)
        TabPage10.Controls.Add(Button25)
        TabPage10.Controls.Add(TextBox13)
        TabPage10.Controls.Add(Label22)
        TabPage10.Controls.Add(CheckBox24)
        TabPage10.Controls.Add(CheckBox33)
        TabPage10.Controls.Add(Label21)
        TabPage10.Location = New Point(4, 28)
        TabPage10.Name = "TabPage10"
        TabPage10.Size = New Size(592, 371)
        TabPage10.TabIndex = 6
        TabPage10.Text = "Keep Alive"
        ' 
        ' Button27
        ' 
        Button27.BackColor = Color.Transparent
        Button27.BackgroundImage = My.Resources.Resources._61208A
        Button27.BackgroundImageLayout = ImageLayout.Stretch
        Button27.FlatStyle = FlatStyle.Flat
        Button27.ForeColor = SystemColors.ControlLightLight
        Button27.Location = New Point(543, 318)
        Button27.Name = "Button27"
        Button27.Size = New Size(48, 52)
        Button27.TabIndex = 31
        Button27.UseVisualStyleBackColor = False
        ' 
        ' Button24
        ' 
        Button24.BackColor = Color.DarkSlateGray
        Button24.FlatStyle = FlatStyle.Flat
        Button24.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Button24.ForeColor = Color.White
        Button24.Location = New Point(362, 339)
        Button24.Name = "Button24"
        Button24.Size = New Size(142, 26)
        Button24.TabIndex = 30
        Button24.Text = "LEER"
        Button24.UseVisualStyleBackColor = False
        ' 
        ' Button25
        ' 
        Button25.BackColor = Color.DarkSlateGray
        Button25.FlatStyle = FlatStyle.Flat
        Button25.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Button25.ForeColor = Color.White
        Button25.Location = New Point(88, 339)
        Button25.Name = "Button25"
        Button25.Size = New Size(142, 26)
        Button25.TabIndex = 29
        Button25.Text = "CARGAR"
        Button25.UseVisualStyleBackColor = False
        ' 
        ' TextBox13
        ' 
        TextBox13.Location = New Point(294, 167)
        TextBox13.Name = "TextBox13"
        TextBox13.Size = New Size(100, 21)
        TextBox13.TabIndex = 27
        ' 
        ' Label22
        ' 
        Label22.AutoSize = True
        Label22.Font = New Font("Yu Gothic", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label22.ForeColor = Color.DarkCyan
        Label22.Location = New Point(143, 171)
        Label22.Name = "Label22"
        Label22.Size = New Size(116, 14)
        Label22.TabIndex = 6
        Label22.Text = "Interval (in seconds)"
        ' 
        ' CheckBox24
        ' 
        CheckBox24.AutoSize = True
        CheckBox24.Font = New Font("Yu Gothic", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        CheckBox24.ForeColor = Color.DarkSlateGray
        CheckBox24.Location = New Point(364, 104)
        CheckBox24.Name = "CheckBox24"
        CheckBox24.Size = New Size(64, 18)
        CheckBox24.TabIndex = 5
        CheckBox24.Text = "Disable"
        CheckBox24.UseVisualStyleBackColor = True
        ' 
        ' CheckBox33
        ' 
        CheckBox33.AutoSize = True
        CheckBox33.Font = New Font("Yu Gothic", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        CheckBox33.ForeColor = Color.DarkSlateGray
        CheckBox33.Location = New Point(267, 104)
        CheckBox33.Name = "CheckBox33"
        CheckBox33.Size = New Size(60, 18)
        CheckBox33.TabIndex = 4
        CheckBox33.Text = "Enable"
        CheckBox33.UseVisualStyleBackColor = True
        ' 
        ' Label21
        ' 
        Label21.AutoSize = True
        Label21.Font = New Font("Yu Gothic", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label21.ForeColor = Color.DarkCyan
        Label21.Location = New Point(143, 108)
        Label21.Name = "Label21"
        Label21.Size = New Size(98, 14)
        Label21.TabIndex = 3
        Label21.Text = "Schedule Reboot"
        ' 
        ' Timer1
        ' 
        Timer1.Interval = 1000
        ' 
        ' Timer2
        ' 
        Timer2.Interval = 1000
        ' 
        ' Timer3
        ' 
        Timer3.Interval = 1000
        ' 
        ' Timer4
        ' 
        Timer4.Interval = 1000
        ' 
        ' Timer5
        ' 
        Timer5.Interval = 1000
        ' 
        ' Timer6
        ' 
        Timer6.Interval = 1000
        ' 
        ' Timer7
        ' 
        Timer7.Interval = 1000
        ' 
        ' Timer8
        ' 
        Timer8.Interval = 1000
        ' 
        ' Timer9
        ' 
        Timer9.Interval = 1000
        ' 
        ' Timer10
        ' 
        Timer10.Interval = 1000
        ' 
        ' Timer11
        ' 
        Timer11.Interval = 1000
        ' 
        ' Timer12
        ' 
        Timer12.Interval = 1000
        ' 
        ' OpenFileDialog1
        ' 
        OpenFileDialog1.FileName = "OpenFileDialog1"
        ' 
        ' Timer13
        ' 
        Timer13.Interval = 1000
        ' 
        ' Timer14
        ' 
        Timer14.Interval = 1000
        ' 
        ' Timer15
        ' 
        Timer15.Interval = 1000
        ' 
        ' Timer16
        ' 
        Timer16.Interval = 1000
        ' 
        ' Timer17
        ' 
        Timer17.Enabled = True
        Timer17.Interval = 5000
        ' 
        ' ProgressBar4
        ' 
        ProgressBar4.Location = New Point(102, 314)
        ProgressBar4.Name = "ProgressBar4"
        ProgressBar4.Size = New Size(115, 23)
        ProgressBar4.TabIndex = 90
        ' 
        ' ProgressBar5
        ' 
        ProgressBar5.Location = New Point(378, 314)
        ProgressBar5.Name = "ProgressBar5"
        ProgressBar5.Size = New Size(115, 23)
        ProgressBar5.TabIndex = 89
        ' 
        ' ProgressBar6
        ' 
        ProgressBar6.Location = New Point(102, 314)
        ProgressBar6.Name = "ProgressBar6"
        ProgressBar6.Size = New Size(115, 23)
        ProgressBar6.TabIndex = 92
        ' 
        ' ProgressBar7
        ' 
        ProgressBar7.Location = New Point(377, 314)
        ProgressBar7.Name = "ProgressBar7"
        ProgressBar7.Size = New Size(115, 23)
        ProgressBar7.TabIndex = 91
        ' 
        ' ProgressBar8
        ' 
        ProgressBar8.Location = New Point(102, 314)
        ProgressBar8.Name = "ProgressBar8"
        ProgressBar8.Size = New Size(115, 23)
        ProgressBar8.TabIndex = 94
        ' 
        ' ProgressBar9
        ' 
        ProgressBar9.Location = New Point(376, 314)
        ProgressBar9.Name = "ProgressBar9"
        ProgressBar9.Size = New Size(115, 23)
        ProgressBar9.TabIndex = 93
        ' 
        ' ProgressBar10
        ' 
        ProgressBar10.Location = New Point(104, 314)
        ProgressBar10.Name = "ProgressBar10"
        ProgressBar10.Size = New Size(115, 23)
        ProgressBar10.TabIndex = 96
        ' 
        ' ProgressBar11
        ' 
        ProgressBar11.Location = New Point(378, 314)
        ProgressBar11.Name = "ProgressBar11"
        ProgressBar11.Size = New Size(115, 23)
        ProgressBar11.TabIndex = 95
        ' 
        ' ProgressBar12
        ' 
        ProgressBar12.Location = New Point(102, 314)
        ProgressBar12.Name = "ProgressBar12"
        ProgressBar12.Size = New Size(115, 23)
        ProgressBar12.TabIndex = 98
        ' 
        ' ProgressBar13
        ' 
        ProgressBar13.Location = New Point(376, 314)
        ProgressBar13.Name = "ProgressBar13"
        ProgressBar13.Size = New Size(115, 23)
        ProgressBar13.TabIndex = 97
        ' 
        ' Form1
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(604, 407)
        Controls.Add(TabControl1)
        FormBorderStyle = FormBorderStyle.FixedSingle
        Icon = CType(resources.GetObject("$this.Icon"), Icon)
        MaximizeBox = False
        MinimizeBox = False
        Name = "Form1"
        Text = "Garbero"
        TabPage5.ResumeLayout(False)
        TabPage5.PerformLayout()
        GroupBox10.ResumeLayout(False)
        GroupBox10.PerformLayout()
        GroupBox9.ResumeLayout(False)
        GroupBox9.PerformLayout()
        GroupBox7.ResumeLayout(False)
        GroupBox7.PerformLayout()
        TabPage4.ResumeLayout(False)
        TabPage4.PerformLayout()
        GroupBox6.ResumeLayout(False)
        GroupBox6.PerformLayout()
        GroupBox5.ResumeLayout(False)
        GroupBox5.PerformLayout()
        GroupBox4.ResumeLayout(False)
        GroupBox4.PerformLayout()
        GroupBox3.ResumeLayout(False)
        GroupBox3.PerformLayout()
        TabPage3.ResumeLayout(False)
        GroupBox12.ResumeLayout(False)
        GroupBox12.PerformLayout()
        TabPage2.ResumeLayout(False)
        TabPage2.PerformLayout()
        TabControl1.ResumeLayout(False)
        TabPage1.ResumeLayout(False)
        TabControl2.ResumeLayout(False)
        TabPage7.ResumeLayout(False)
        TabPage7.PerformLayout()
        GroupBox13.ResumeLayout(False)
        GroupBox13.PerformLayout()
        GroupBox11.ResumeLayout(False)
        GroupBox11.PerformLayout()
        GroupBox1.ResumeLayout(False)
        TabPage8.ResumeLayout(False)
        GroupBox14.ResumeLayout(False)
        GroupBox14.PerformLayout()
        GroupBox17.ResumeLayout(False)
        GroupBox17.PerformLayout()
        GroupBox15.ResumeLayout(False)
        GroupBox15.PerformLayout()
        GroupBox2.ResumeLayout(False)
        GroupBox2.PerformLayout()
        TabPage9.ResumeLayout(False)
        TabPage9.PerformLayout()
        GroupBox19.ResumeLayout(False)
        GroupBox19.PerformLayout()
        GroupBox20.ResumeLayout(False)
        GroupBox20.PerformLayout()
        GroupBox18.ResumeLayout(False)
        GroupBox18.PerformLayout()
        GroupBox16.ResumeLayout(False)
        TabPage6.ResumeLayout(False)
        TabPage6.PerformLayout()
        GroupBox8.ResumeLayout(False)
        GroupBox8.PerformLayout()
        TabPage10.ResumeLayout(False)
        TabPage10.PerformLayout()
        ResumeLayout(False)
    End Sub


    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TabPage5 As TabPage
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents Label33 As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents GroupBox10 As GroupBox
    Friend WithEvents GroupBox9 As GroupBox
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents Label28 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Button14 As Button
    Friend WithEvents Button11 As Button
    Friend WithEvents Label13 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Button8 As Button
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents Button16 As Button
    Friend WithEvents Button9 As Button
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents Button7 As Button
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents Button15 As Button
    Friend WithEvents GroupBox12 As GroupBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Button4 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents Label36 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents Button26 As Button
    Friend WithEvents Label35 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Button23 As Button
    Friend WithEvents Button22 As Button
    Friend WithEvents Button21 As Button
    Friend WithEvents Button20 As Button
    Friend WithEvents Button19 As Button
    Friend WithEvents Button10 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabControl2 As TabControl
    Friend WithEvents TabPage7 As TabPage
    Friend WithEvents ProgressBar2 As ProgressBar
    Friend WithEvents GroupBox13 As GroupBox
    Friend WithEvents GroupBox11 As GroupBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Button5 As Button
    Friend WithEvents CheckBox23 As CheckBox
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents Button17 As Button
    Friend WithEvents Label73 As Label
    Friend WithEvents Button3 As Button
    Friend WithEvents Label72 As Label
    Friend WithEvents Label66 As Label
    Friend WithEvents Label71 As Label
    Friend WithEvents Label62 As Label
    Friend WithEvents Label70 As Label
    Friend WithEvents Label63 As Label
    Friend WithEvents Label64 As Label
    Friend WithEvents Label69 As Label
    Friend WithEvents Label65 As Label
    Friend WithEvents Label68 As Label
    Friend WithEvents Label67 As Label
    Friend WithEvents TabPage8 As TabPage
    Friend WithEvents GroupBox14 As GroupBox
    Friend WithEvents GroupBox17 As GroupBox
    Friend WithEvents GroupBox15 As GroupBox
    Friend WithEvents Label56 As Label
    Friend WithEvents Label57 As Label
    Friend WithEvents Label58 As Label
    Friend WithEvents Label59 As Label
    Friend WithEvents Label60 As Label
    Friend WithEvents Label61 As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents TabPage9 As TabPage
    Friend WithEvents GroupBox19 As GroupBox
    Friend WithEvents GroupBox20 As GroupBox
    Friend WithEvents GroupBox18 As GroupBox
    Friend WithEvents Label49 As Label
    Friend WithEvents Label54 As Label
    Friend WithEvents Label50 As Label
    Friend WithEvents Label51 As Label
    Friend WithEvents Label52 As Label
    Friend WithEvents Label53 As Label
    Friend WithEvents GroupBox16 As GroupBox
    Friend WithEvents CheckBox29 As CheckBox
    Friend WithEvents CheckBox30 As CheckBox
    Friend WithEvents Label37 As Label
    Friend WithEvents Label38 As Label
    Friend WithEvents Label39 As Label
    Friend WithEvents Label40 As Label
    Friend WithEvents Label42 As Label
    Friend WithEvents Label45 As Label
    Friend WithEvents Label47 As Label
    Friend WithEvents Label48 As Label
    Friend WithEvents TabPage6 As TabPage
    Friend WithEvents Button18 As Button
    Friend WithEvents GroupBox8 As GroupBox
    Friend WithEvents Label34 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Button12 As Button
    Friend WithEvents Label14 As Label
    Friend WithEvents Button13 As Button
    Friend WithEvents TabPage10 As TabPage
    Friend WithEvents Button27 As Button
    Friend WithEvents Button24 As Button
    Friend WithEvents Button25 As Button
    Friend WithEvents Label22 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents Timer17 As Timer
End Class
End Namespace
