<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public NotInheritable Class MainForm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.Caption2 = New System.Windows.Forms.Label()
        Me.Tabs3 = New System.Windows.Forms.TabControl()
        Me.Tab18 = New System.Windows.Forms.TabPage()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Caption26 = New System.Windows.Forms.Label()
        Me.Listing21 = New System.Windows.Forms.ListView()
        Me.Column22 = New System.Windows.Forms.ColumnHeader()
        Me.Column23 = New System.Windows.Forms.ColumnHeader()
        Me.Column24 = New System.Windows.Forms.ColumnHeader()
        Me.Column25 = New System.Windows.Forms.ColumnHeader()
        Me.Picture20 = New System.Windows.Forms.PictureBox()
        Me.Caption19 = New System.Windows.Forms.Label()
        Me.Tab4 = New System.Windows.Forms.TabPage()
        Me.Group6 = New System.Windows.Forms.GroupBox()
        Me.ActionButton7 = New System.Windows.Forms.Button()
        Me.Input8 = New System.Windows.Forms.TextBox()
        Me.ActionButton9 = New System.Windows.Forms.Button()
        Me.ActionButton10 = New System.Windows.Forms.Button()
        Me.Input11 = New System.Windows.Forms.TextBox()
        Me.Caption12 = New System.Windows.Forms.Label()
        Me.Caption13 = New System.Windows.Forms.Label()
        Me.Picture14 = New System.Windows.Forms.PictureBox()
        Me.Tab27 = New System.Windows.Forms.TabPage()
        Me.ActionButton42 = New System.Windows.Forms.Button()
        Me.ActionButton40 = New System.Windows.Forms.Button()
        Me.ActionButton41 = New System.Windows.Forms.Button()
        Me.Caption29 = New System.Windows.Forms.Label()
        Me.Caption30 = New System.Windows.Forms.Label()
        Me.Group31 = New System.Windows.Forms.GroupBox()
        Me.Caption32 = New System.Windows.Forms.Label()
        Me.Caption33 = New System.Windows.Forms.Label()
        Me.Input34 = New System.Windows.Forms.TextBox()
        Me.Input35 = New System.Windows.Forms.TextBox()
        Me.Option36 = New System.Windows.Forms.RadioButton()
        Me.Option37 = New System.Windows.Forms.RadioButton()
        Me.Input38 = New System.Windows.Forms.TextBox()
        Me.Input39 = New System.Windows.Forms.TextBox()
        Me.Picture28 = New System.Windows.Forms.PictureBox()
        Me.Tab43 = New System.Windows.Forms.TabPage()
        Me.ActionButton45 = New System.Windows.Forms.Button()
        Me.Input46 = New System.Windows.Forms.TextBox()
        Me.Caption47 = New System.Windows.Forms.Label()
        Me.Picture44 = New System.Windows.Forms.PictureBox()
        Me.Tab48 = New System.Windows.Forms.TabPage()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Caption63 = New System.Windows.Forms.Label()
        Me.Input64 = New System.Windows.Forms.TextBox()
        Me.Caption53 = New System.Windows.Forms.Label()
        Me.Caption54 = New System.Windows.Forms.Label()
        Me.Input55 = New System.Windows.Forms.TextBox()
        Me.Input56 = New System.Windows.Forms.TextBox()
        Me.ActionButton50 = New System.Windows.Forms.Button()
        Me.Input51 = New System.Windows.Forms.TextBox()
        Me.Caption52 = New System.Windows.Forms.Label()
        Me.Picture49 = New System.Windows.Forms.PictureBox()
        Me.Tab65 = New System.Windows.Forms.TabPage()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.ActionButton67 = New System.Windows.Forms.Button()
        Me.Input68 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Picture66 = New System.Windows.Forms.PictureBox()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ActionButton15 = New System.Windows.Forms.Button()
        Me.Input16 = New System.Windows.Forms.TextBox()
        Me.Caption17 = New System.Windows.Forms.Label()
        Me.Tab57 = New System.Windows.Forms.TabPage()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Caption62 = New System.Windows.Forms.Label()
        Me.Caption59 = New System.Windows.Forms.Label()
        Me.Picture60 = New System.Windows.Forms.PictureBox()
        Me.Picture61 = New System.Windows.Forms.PictureBox()
        Me.Picture58 = New System.Windows.Forms.PictureBox()
        Me.Picture1 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Tabs3.SuspendLayout()
        Me.Tab18.SuspendLayout()
        CType(Me.Picture20, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab4.SuspendLayout()
        Me.Group6.SuspendLayout()
        CType(Me.Picture14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab27.SuspendLayout()
        Me.Group31.SuspendLayout()
        CType(Me.Picture28, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab43.SuspendLayout()
        CType(Me.Picture44, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab48.SuspendLayout()
        CType(Me.Picture49, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab65.SuspendLayout()
        CType(Me.Picture66, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        Me.Tab57.SuspendLayout()
        CType(Me.Picture60, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture61, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture58, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Caption2
        '
        Me.Caption2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Caption2.Font = New System.Drawing.Font(StringTable.Lookup(-559008035), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Caption2.ForeColor = System.Drawing.Color.Black
        Me.Caption2.Location = New System.Drawing.Point(0, 42)
        Me.Caption2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Caption2.Name = StringTable.Lookup(-559011961)
        Me.Caption2.Size = New System.Drawing.Size(596, 51)
        Me.Caption2.TabIndex = 16
        Me.Caption2.Text = StringTable.Lookup(-559008224)
        Me.Caption2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Tabs3
        '
        Me.Tabs3.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.Tabs3.Controls.Add(Me.Tab18)
        Me.Tabs3.Controls.Add(Me.Tab4)
        Me.Tabs3.Controls.Add(Me.Tab27)
        Me.Tabs3.Controls.Add(Me.Tab43)
        Me.Tabs3.Controls.Add(Me.Tab48)
        Me.Tabs3.Controls.Add(Me.Tab65)
        Me.Tabs3.Controls.Add(Me.TabPage1)
        Me.Tabs3.Controls.Add(Me.Tab57)
        Me.Tabs3.Location = New System.Drawing.Point(12, 67)
        Me.Tabs3.Name = StringTable.Lookup(-559007170)
        Me.Tabs3.SelectedIndex = 0
        Me.Tabs3.Size = New System.Drawing.Size(572, 360)
        Me.Tabs3.TabIndex = 19
        Me.Tabs3.TabStop = False
        '
        'Tab18
        '
        Me.Tab18.BackColor = System.Drawing.Color.FloralWhite
        Me.Tab18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tab18.Controls.Add(Me.Button1)
        Me.Tab18.Controls.Add(Me.Caption26)
        Me.Tab18.Controls.Add(Me.Listing21)
        Me.Tab18.Controls.Add(Me.Picture20)
        Me.Tab18.Controls.Add(Me.Caption19)
        Me.Tab18.Location = New System.Drawing.Point(4, 31)
        Me.Tab18.Name = StringTable.Lookup(-559008256)
        Me.Tab18.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab18.Size = New System.Drawing.Size(564, 325)
        Me.Tab18.TabIndex = 2
        Me.Tab18.Text = StringTable.Lookup(-559003536)
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Moccasin
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Font = New System.Drawing.Font(StringTable.Lookup(-559008035), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(204, 281)
        Me.Button1.Name = StringTable.Lookup(-559008225)
        Me.Button1.Size = New System.Drawing.Size(154, 33)
        Me.Button1.TabIndex = 23
        Me.Button1.Text = StringTable.Lookup(-559013828)
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Caption26
        '
        Me.Caption26.AutoSize = True
        Me.Caption26.Font = New System.Drawing.Font(StringTable.Lookup(-559008035), 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Caption26.Location = New System.Drawing.Point(106, 260)
        Me.Caption26.Name = StringTable.Lookup(-559008137)
        Me.Caption26.Size = New System.Drawing.Size(345, 14)
        Me.Caption26.TabIndex = 22
        Me.Caption26.Text = StringTable.Lookup(-559008182)
        '
        'Listing21
        '
        Me.Listing21.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Column22, Me.Column23, Me.Column24, Me.Column25})
        Me.Listing21.FullRowSelect = True
        Me.Listing21.GridLines = True
        Me.Listing21.HideSelection = False
        Me.Listing21.Location = New System.Drawing.Point(30, 80)
        Me.Listing21.MultiSelect = False
        Me.Listing21.Name = StringTable.Lookup(-559007854)
        Me.Listing21.Size = New System.Drawing.Size(503, 173)
        Me.Listing21.TabIndex = 0
        Me.Listing21.UseCompatibleStateImageBehavior = False
        Me.Listing21.View = System.Windows.Forms.View.Details
        '
        'Column22
        '
        Me.Column22.Text = StringTable.Lookup(-558948520)
        '
        'Column23
        '
        Me.Column23.Text = StringTable.Lookup(-559007764)
        '
        'Column24
        '
        Me.Column24.Text = StringTable.Lookup(-558905478)
        '
        'Column25
        '
        Me.Column25.Text = StringTable.Lookup(-559007759)
        '
        'Picture20
        '
        Me.Picture20.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture20.Image = ImageResources.csv
        Me.Picture20.Location = New System.Drawing.Point(3, 3)
        Me.Picture20.Name = StringTable.Lookup(-559007805)
        Me.Picture20.Size = New System.Drawing.Size(556, 57)
        Me.Picture20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Picture20.TabIndex = 18
        Me.Picture20.TabStop = False
        '
        'Caption19
        '
        Me.Caption19.BackColor = System.Drawing.Color.Transparent
        Me.Caption19.Font = New System.Drawing.Font(StringTable.Lookup(-559008035), 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Caption19.Location = New System.Drawing.Point(71, 59)
        Me.Caption19.Name = StringTable.Lookup(-559007779)
        Me.Caption19.Size = New System.Drawing.Size(422, 25)
        Me.Caption19.TabIndex = 19
        Me.Caption19.Text = StringTable.Lookup(-559007968)
        Me.Caption19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Tab4
        '
        Me.Tab4.BackColor = System.Drawing.Color.FloralWhite
        Me.Tab4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Tab4.Controls.Add(Me.Group6)
        Me.Tab4.Controls.Add(Me.Picture14)
        Me.Tab4.Location = New System.Drawing.Point(4, 25)
        Me.Tab4.Name = StringTable.Lookup(-559007889)
        Me.Tab4.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab4.Size = New System.Drawing.Size(564, 331)
        Me.Tab4.TabIndex = 0
        Me.Tab4.Text = StringTable.Lookup(-558908912)
        Me.Tab4.UseVisualStyleBackColor = True
        '
        'Group6
        '
        Me.Group6.Controls.Add(Me.ActionButton7)
        Me.Group6.Controls.Add(Me.Input8)
        Me.Group6.Controls.Add(Me.ActionButton9)
        Me.Group6.Controls.Add(Me.ActionButton10)
        Me.Group6.Controls.Add(Me.Input11)
        Me.Group6.Controls.Add(Me.Caption12)
        Me.Group6.Controls.Add(Me.Caption13)
        Me.Group6.Location = New System.Drawing.Point(41, 68)
        Me.Group6.Name = StringTable.Lookup(-559012403)
        Me.Group6.Size = New System.Drawing.Size(481, 133)
        Me.Group6.TabIndex = 2
        Me.Group6.TabStop = False
        '
        'ActionButton7
        '
        Me.ActionButton7.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ActionButton7.Font = New System.Drawing.Font(StringTable.Lookup(-559008035), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton7.Location = New System.Drawing.Point(410, 63)
        Me.ActionButton7.Name = StringTable.Lookup(-559007877)
        Me.ActionButton7.Size = New System.Drawing.Size(65, 28)
        Me.ActionButton7.TabIndex = 4
        Me.ActionButton7.Text = StringTable.Lookup(-559007926)
        Me.ActionButton7.UseVisualStyleBackColor = True
        '
        'Input8
        '
        Me.Input8.Font = New System.Drawing.Font(StringTable.Lookup(-559008035), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Input8.Location = New System.Drawing.Point(106, 65)
        Me.Input8.MaxLength = 260
        Me.Input8.Name = StringTable.Lookup(-559007293)
        Me.Input8.Size = New System.Drawing.Size(298, 23)
        Me.Input8.TabIndex = 3
        '
        'ActionButton9
        '
        Me.ActionButton9.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ActionButton9.Font = New System.Drawing.Font(StringTable.Lookup(-559008035), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton9.Location = New System.Drawing.Point(178, 99)
        Me.ActionButton9.Name = StringTable.Lookup(-559007911)
        Me.ActionButton9.Size = New System.Drawing.Size(125, 28)
        Me.ActionButton9.TabIndex = 5
        Me.ActionButton9.Text = StringTable.Lookup(-559008593)
        Me.ActionButton9.UseVisualStyleBackColor = True
        '
        'ActionButton10
        '
        Me.ActionButton10.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ActionButton10.Font = New System.Drawing.Font(StringTable.Lookup(-559008035), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton10.Location = New System.Drawing.Point(410, 23)
        Me.ActionButton10.Name = StringTable.Lookup(-559008577)
        Me.ActionButton10.Size = New System.Drawing.Size(65, 28)
        Me.ActionButton10.TabIndex = 2
        Me.ActionButton10.Text = StringTable.Lookup(-559007926)
        Me.ActionButton10.UseVisualStyleBackColor = True
        '
        'Input11
        '
        Me.Input11.Font = New System.Drawing.Font(StringTable.Lookup(-559008035), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Input11.Location = New System.Drawing.Point(106, 25)
        Me.Input11.MaxLength = 260
        Me.Input11.Name = StringTable.Lookup(-559007243)
        Me.Input11.Size = New System.Drawing.Size(298, 23)
        Me.Input11.TabIndex = 1
        '
        'Caption12
        '
        Me.Caption12.BackColor = System.Drawing.Color.Transparent
        Me.Caption12.Font = New System.Drawing.Font(StringTable.Lookup(-559008035), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Caption12.Location = New System.Drawing.Point(7, 56)
        Me.Caption12.Name = StringTable.Lookup(-559008626)
        Me.Caption12.Size = New System.Drawing.Size(113, 48)
        Me.Caption12.TabIndex = 5
        Me.Caption12.Text = StringTable.Lookup(-559008612)
        '
        'Caption13
        '
        Me.Caption13.AutoSize = True
        Me.Caption13.BackColor = System.Drawing.Color.Transparent
        Me.Caption13.Font = New System.Drawing.Font(StringTable.Lookup(-559008035), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Caption13.Location = New System.Drawing.Point(39, 28)
        Me.Caption13.Name = StringTable.Lookup(-559008516)
        Me.Caption13.Size = New System.Drawing.Size(61, 14)
        Me.Caption13.TabIndex = 4
        Me.Caption13.Text = StringTable.Lookup(-559008573)
        '
        'Picture14
        '
        Me.Picture14.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture14.Image = ImageResources.dbase
        Me.Picture14.Location = New System.Drawing.Point(3, 3)
        Me.Picture14.Name = StringTable.Lookup(-559008557)
        Me.Picture14.Size = New System.Drawing.Size(556, 70)
        Me.Picture14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Picture14.TabIndex = 3
        Me.Picture14.TabStop = False
        '
        'Tab27
        '
        Me.Tab27.BackColor = System.Drawing.Color.FloralWhite
        Me.Tab27.Controls.Add(Me.ActionButton42)
        Me.Tab27.Controls.Add(Me.ActionButton40)
        Me.Tab27.Controls.Add(Me.ActionButton41)
        Me.Tab27.Controls.Add(Me.Caption29)
        Me.Tab27.Controls.Add(Me.Caption30)
        Me.Tab27.Controls.Add(Me.Group31)
        Me.Tab27.Controls.Add(Me.Input38)
        Me.Tab27.Controls.Add(Me.Input39)
        Me.Tab27.Controls.Add(Me.Picture28)
        Me.Tab27.Location = New System.Drawing.Point(4, 25)
        Me.Tab27.Name = StringTable.Lookup(-559008723)
        Me.Tab27.Size = New System.Drawing.Size(564, 331)
        Me.Tab27.TabIndex = 3
        Me.Tab27.Text = StringTable.Lookup(-558908912)
        Me.Tab27.UseVisualStyleBackColor = True
        '
        'ActionButton42
        '
        Me.ActionButton42.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ActionButton42.Font = New System.Drawing.Font(StringTable.Lookup(-559008035), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton42.Location = New System.Drawing.Point(472, 275)
        Me.ActionButton42.Name = StringTable.Lookup(-559008708)
        Me.ActionButton42.Size = New System.Drawing.Size(75, 31)
        Me.ActionButton42.TabIndex = 10
        Me.ActionButton42.Text = StringTable.Lookup(-559008753)
        Me.ActionButton42.UseVisualStyleBackColor = True
        '
        'ActionButton40
        '
        Me.ActionButton40.Font = New System.Drawing.Font(StringTable.Lookup(-559008035), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton40.Location = New System.Drawing.Point(472, 120)
        Me.ActionButton40.Name = StringTable.Lookup(-559008752)
        Me.ActionButton40.Size = New System.Drawing.Size(75, 26)
        Me.ActionButton40.TabIndex = 3
        Me.ActionButton40.Text = StringTable.Lookup(-559007926)
        Me.ActionButton40.UseVisualStyleBackColor = True
        '
        'ActionButton41
        '
        Me.ActionButton41.Font = New System.Drawing.Font(StringTable.Lookup(-559008035), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton41.Location = New System.Drawing.Point(472, 90)
        Me.ActionButton41.Name = StringTable.Lookup(-559008651)
        Me.ActionButton41.Size = New System.Drawing.Size(75, 26)
        Me.ActionButton41.TabIndex = 1
        Me.ActionButton41.Text = StringTable.Lookup(-559007926)
        Me.ActionButton41.UseVisualStyleBackColor = True
        '
        'Caption29
        '
        Me.Caption29.AutoSize = True
        Me.Caption29.Location = New System.Drawing.Point(47, 122)
        Me.Caption29.Name = StringTable.Lookup(-559012158)
        Me.Caption29.Size = New System.Drawing.Size(119, 19)
        Me.Caption29.TabIndex = 9
        Me.Caption29.Text = StringTable.Lookup(-559008692)
        '
        'Caption30
        '
        Me.Caption30.AutoSize = True
        Me.Caption30.Location = New System.Drawing.Point(47, 90)
        Me.Caption30.Name = StringTable.Lookup(-559013065)
        Me.Caption30.Size = New System.Drawing.Size(100, 19)
        Me.Caption30.TabIndex = 8
        Me.Caption30.Text = StringTable.Lookup(-559008680)
        '
        'Group31
        '
        Me.Group31.Controls.Add(Me.Caption32)
        Me.Group31.Controls.Add(Me.Caption33)
        Me.Group31.Controls.Add(Me.Input34)
        Me.Group31.Controls.Add(Me.Input35)
        Me.Group31.Controls.Add(Me.Option36)
        Me.Group31.Controls.Add(Me.Option37)
        Me.Group31.Location = New System.Drawing.Point(90, 167)
        Me.Group31.Name = StringTable.Lookup(-559008342)
        Me.Group31.Size = New System.Drawing.Size(376, 139)
        Me.Group31.TabIndex = 4
        Me.Group31.TabStop = False
        Me.Group31.Text = StringTable.Lookup(-559008326)
        '
        'Caption32
        '
        Me.Caption32.AutoSize = True
        Me.Caption32.Location = New System.Drawing.Point(26, 93)
        Me.Caption32.Name = StringTable.Lookup(-559008354)
        Me.Caption32.Size = New System.Drawing.Size(76, 19)
        Me.Caption32.TabIndex = 11
        Me.Caption32.Text = StringTable.Lookup(-559012905)
        '
        'Caption33
        '
        Me.Caption33.AutoSize = True
        Me.Caption33.Location = New System.Drawing.Point(26, 61)
        Me.Caption33.Name = StringTable.Lookup(-559006795)
        Me.Caption33.Size = New System.Drawing.Size(63, 19)
        Me.Caption33.TabIndex = 10
        Me.Caption33.Text = StringTable.Lookup(-559008275)
        '
        'Input34
        '
        Me.Input34.Location = New System.Drawing.Point(170, 90)
        Me.Input34.MaxLength = 150
        Me.Input34.Name = StringTable.Lookup(-559008269)
        Me.Input34.PasswordChar = "*"c
        Me.Input34.Size = New System.Drawing.Size(181, 27)
        Me.Input34.TabIndex = 3
        '
        'Input35
        '
        Me.Input35.Location = New System.Drawing.Point(170, 58)
        Me.Input35.MaxLength = 150
        Me.Input35.Name = StringTable.Lookup(-559008310)
        Me.Input35.Size = New System.Drawing.Size(181, 27)
        Me.Input35.TabIndex = 2
        '
        'Option36
        '
        Me.Option36.AutoSize = True
        Me.Option36.Font = New System.Drawing.Font(StringTable.Lookup(-559008035), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option36.Location = New System.Drawing.Point(256, 25)
        Me.Option36.Name = StringTable.Lookup(-559008479)
        Me.Option36.Size = New System.Drawing.Size(74, 20)
        Me.Option36.TabIndex = 1
        Me.Option36.TabStop = True
        Me.Option36.Text = StringTable.Lookup(-559008461)
        Me.Option36.UseVisualStyleBackColor = True
        '
        'Option37
        '
        Me.Option37.AutoSize = True
        Me.Option37.Font = New System.Drawing.Font(StringTable.Lookup(-559008035), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Option37.Location = New System.Drawing.Point(26, 25)
        Me.Option37.Name = StringTable.Lookup(-559008511)
        Me.Option37.Size = New System.Drawing.Size(142, 20)
        Me.Option37.TabIndex = 0
        Me.Option37.TabStop = True
        Me.Option37.Text = StringTable.Lookup(-559008494)
        Me.Option37.UseVisualStyleBackColor = True
        '
        'Input38
        '
        Me.Input38.Location = New System.Drawing.Point(199, 122)
        Me.Input38.MaxLength = 150
        Me.Input38.Name = StringTable.Lookup(-559008395)
        Me.Input38.Size = New System.Drawing.Size(255, 27)
        Me.Input38.TabIndex = 2
        '
        'Input39
        '
        Me.Input39.Location = New System.Drawing.Point(199, 90)
        Me.Input39.MaxLength = 150
        Me.Input39.Name = StringTable.Lookup(-559008434)
        Me.Input39.Size = New System.Drawing.Size(255, 27)
        Me.Input39.TabIndex = 0
        '
        'Picture28
        '
        Me.Picture28.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture28.Image = ImageResources.dbase
        Me.Picture28.Location = New System.Drawing.Point(0, 0)
        Me.Picture28.Name = StringTable.Lookup(-559009113)
        Me.Picture28.Size = New System.Drawing.Size(564, 68)
        Me.Picture28.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Picture28.TabIndex = 4
        Me.Picture28.TabStop = False
        '
        'Tab43
        '
        Me.Tab43.BackColor = System.Drawing.Color.FloralWhite
        Me.Tab43.Controls.Add(Me.ActionButton45)
        Me.Tab43.Controls.Add(Me.Input46)
        Me.Tab43.Controls.Add(Me.Caption47)
        Me.Tab43.Controls.Add(Me.Picture44)
        Me.Tab43.Location = New System.Drawing.Point(4, 25)
        Me.Tab43.Name = StringTable.Lookup(-559009103)
        Me.Tab43.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab43.Size = New System.Drawing.Size(564, 331)
        Me.Tab43.TabIndex = 4
        Me.Tab43.Text = StringTable.Lookup(-558908912)
        '
        'ActionButton45
        '
        Me.ActionButton45.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ActionButton45.Font = New System.Drawing.Font(StringTable.Lookup(-559008035), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton45.Location = New System.Drawing.Point(402, 147)
        Me.ActionButton45.Name = StringTable.Lookup(-559009152)
        Me.ActionButton45.Size = New System.Drawing.Size(65, 28)
        Me.ActionButton45.TabIndex = 7
        Me.ActionButton45.Text = StringTable.Lookup(-559007926)
        Me.ActionButton45.UseVisualStyleBackColor = True
        '
        'Input46
        '
        Me.Input46.Font = New System.Drawing.Font(StringTable.Lookup(-559008035), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Input46.Location = New System.Drawing.Point(98, 149)
        Me.Input46.MaxLength = 260
        Me.Input46.Name = StringTable.Lookup(-559009123)
        Me.Input46.Size = New System.Drawing.Size(298, 23)
        Me.Input46.TabIndex = 6
        '
        'Caption47
        '
        Me.Caption47.AutoSize = True
        Me.Caption47.BackColor = System.Drawing.Color.Transparent
        Me.Caption47.Font = New System.Drawing.Font(StringTable.Lookup(-559008035), 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Caption47.Location = New System.Drawing.Point(98, 128)
        Me.Caption47.Name = StringTable.Lookup(-559009042)
        Me.Caption47.Size = New System.Drawing.Size(248, 17)
        Me.Caption47.TabIndex = 8
        Me.Caption47.Text = StringTable.Lookup(-559009027)
        '
        'Picture44
        '
        Me.Picture44.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture44.Image = ImageResources.dbase
        Me.Picture44.Location = New System.Drawing.Point(3, 3)
        Me.Picture44.Name = StringTable.Lookup(-559009246)
        Me.Picture44.Size = New System.Drawing.Size(558, 68)
        Me.Picture44.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Picture44.TabIndex = 5
        Me.Picture44.TabStop = False
        '
        'Tab48
        '
        Me.Tab48.BackColor = System.Drawing.Color.FloralWhite
        Me.Tab48.Controls.Add(Me.CheckBox1)
        Me.Tab48.Controls.Add(Me.Caption63)
        Me.Tab48.Controls.Add(Me.Input64)
        Me.Tab48.Controls.Add(Me.Caption53)
        Me.Tab48.Controls.Add(Me.Caption54)
        Me.Tab48.Controls.Add(Me.Input55)
        Me.Tab48.Controls.Add(Me.Input56)
        Me.Tab48.Controls.Add(Me.ActionButton50)
        Me.Tab48.Controls.Add(Me.Input51)
        Me.Tab48.Controls.Add(Me.Caption52)
        Me.Tab48.Controls.Add(Me.Picture49)
        Me.Tab48.Location = New System.Drawing.Point(4, 25)
        Me.Tab48.Name = StringTable.Lookup(-559009220)
        Me.Tab48.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab48.Size = New System.Drawing.Size(564, 331)
        Me.Tab48.TabIndex = 5
        Me.Tab48.Text = StringTable.Lookup(-558908912)
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font(StringTable.Lookup(-559008035), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(218, 301)
        Me.CheckBox1.Name = StringTable.Lookup(-559009257)
        Me.CheckBox1.Size = New System.Drawing.Size(184, 20)
        Me.CheckBox1.TabIndex = 18
        Me.CheckBox1.Text = StringTable.Lookup(-559009183)
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Caption63
        '
        Me.Caption63.AutoSize = True
        Me.Caption63.BackColor = System.Drawing.Color.Transparent
        Me.Caption63.Font = New System.Drawing.Font(StringTable.Lookup(-559008035), 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Caption63.Location = New System.Drawing.Point(98, 250)
        Me.Caption63.Name = StringTable.Lookup(-559009213)
        Me.Caption63.Size = New System.Drawing.Size(248, 17)
        Me.Caption63.TabIndex = 18
        Me.Caption63.Text = StringTable.Lookup(-559009199)
        '
        'Input64
        '
        Me.Input64.Font = New System.Drawing.Font(StringTable.Lookup(-559008035), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Input64.Location = New System.Drawing.Point(101, 271)
        Me.Input64.MaxLength = 260
        Me.Input64.Name = StringTable.Lookup(-559008890)
        Me.Input64.Size = New System.Drawing.Size(438, 23)
        Me.Input64.TabIndex = 17
        '
        'Caption53
        '
        Me.Caption53.AutoSize = True
        Me.Caption53.Location = New System.Drawing.Point(97, 187)
        Me.Caption53.Name = StringTable.Lookup(-559008868)
        Me.Caption53.Size = New System.Drawing.Size(76, 19)
        Me.Caption53.TabIndex = 16
        Me.Caption53.Text = StringTable.Lookup(-559012905)
        '
        'Caption54
        '
        Me.Caption54.AutoSize = True
        Me.Caption54.Location = New System.Drawing.Point(97, 155)
        Me.Caption54.Name = StringTable.Lookup(-559008798)
        Me.Caption54.Size = New System.Drawing.Size(63, 19)
        Me.Caption54.TabIndex = 15
        Me.Caption54.Text = StringTable.Lookup(-559008275)
        '
        'Input55
        '
        Me.Input55.Location = New System.Drawing.Point(241, 184)
        Me.Input55.MaxLength = 150
        Me.Input55.Name = StringTable.Lookup(-559008784)
        Me.Input55.PasswordChar = "*"c
        Me.Input55.Size = New System.Drawing.Size(181, 27)
        Me.Input55.TabIndex = 14
        '
        'Input56
        '
        Me.Input56.Location = New System.Drawing.Point(241, 152)
        Me.Input56.MaxLength = 150
        Me.Input56.Name = StringTable.Lookup(-559008810)
        Me.Input56.Size = New System.Drawing.Size(181, 27)
        Me.Input56.TabIndex = 13
        '
        'ActionButton50
        '
        Me.ActionButton50.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ActionButton50.Font = New System.Drawing.Font(StringTable.Lookup(-559008035), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton50.Location = New System.Drawing.Point(402, 92)
        Me.ActionButton50.Name = StringTable.Lookup(-559008984)
        Me.ActionButton50.Size = New System.Drawing.Size(65, 28)
        Me.ActionButton50.TabIndex = 10
        Me.ActionButton50.Text = StringTable.Lookup(-559007926)
        Me.ActionButton50.UseVisualStyleBackColor = True
        '
        'Input51
        '
        Me.Input51.Font = New System.Drawing.Font(StringTable.Lookup(-559008035), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Input51.Location = New System.Drawing.Point(98, 94)
        Me.Input51.MaxLength = 260
        Me.Input51.Name = StringTable.Lookup(-559008965)
        Me.Input51.Size = New System.Drawing.Size(298, 23)
        Me.Input51.TabIndex = 9
        '
        'Caption52
        '
        Me.Caption52.AutoSize = True
        Me.Caption52.BackColor = System.Drawing.Color.Transparent
        Me.Caption52.Font = New System.Drawing.Font(StringTable.Lookup(-559008035), 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Caption52.Location = New System.Drawing.Point(98, 73)
        Me.Caption52.Name = StringTable.Lookup(-559008995)
        Me.Caption52.Size = New System.Drawing.Size(89, 17)
        Me.Caption52.TabIndex = 11
        Me.Caption52.Text = StringTable.Lookup(-559008928)
        '
        'Picture49
        '
        Me.Picture49.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture49.Image = ImageResources.dbase
        Me.Picture49.Location = New System.Drawing.Point(3, 3)
        Me.Picture49.Name = StringTable.Lookup(-559008897)
        Me.Picture49.Size = New System.Drawing.Size(558, 68)
        Me.Picture49.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Picture49.TabIndex = 12
        Me.Picture49.TabStop = False
        '
        'Tab65
        '
        Me.Tab65.BackColor = System.Drawing.Color.FloralWhite
        Me.Tab65.Controls.Add(Me.CheckBox2)
        Me.Tab65.Controls.Add(Me.Button2)
        Me.Tab65.Controls.Add(Me.Label1)
        Me.Tab65.Controls.Add(Me.TextBox1)
        Me.Tab65.Controls.Add(Me.ActionButton67)
        Me.Tab65.Controls.Add(Me.Input68)
        Me.Tab65.Controls.Add(Me.Label2)
        Me.Tab65.Controls.Add(Me.Picture66)
        Me.Tab65.Location = New System.Drawing.Point(4, 25)
        Me.Tab65.Name = StringTable.Lookup(-559008951)
        Me.Tab65.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab65.Size = New System.Drawing.Size(564, 331)
        Me.Tab65.TabIndex = 7
        Me.Tab65.Text = StringTable.Lookup(-558908912)
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(127, 272)
        Me.CheckBox2.Name = StringTable.Lookup(-559008934)
        Me.CheckBox2.Size = New System.Drawing.Size(306, 23)
        Me.CheckBox2.TabIndex = 20
        Me.CheckBox2.Text = StringTable.Lookup(-559009606)
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.Font = New System.Drawing.Font(StringTable.Lookup(-559008035), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(179, 202)
        Me.Button2.Name = StringTable.Lookup(-559009559)
        Me.Button2.Size = New System.Drawing.Size(206, 47)
        Me.Button2.TabIndex = 19
        Me.Button2.Text = StringTable.Lookup(-559009586)
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(72, 154)
        Me.Label1.Name = StringTable.Lookup(-559009747)
        Me.Label1.Size = New System.Drawing.Size(217, 19)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = StringTable.Lookup(-559009741)
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(311, 151)
        Me.TextBox1.MaxLength = 150
        Me.TextBox1.Name = StringTable.Lookup(-559009764)
        Me.TextBox1.Size = New System.Drawing.Size(181, 27)
        Me.TextBox1.TabIndex = 17
        '
        'ActionButton67
        '
        Me.ActionButton67.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ActionButton67.Font = New System.Drawing.Font(StringTable.Lookup(-559008035), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton67.Location = New System.Drawing.Point(402, 98)
        Me.ActionButton67.Name = StringTable.Lookup(-559009673)
        Me.ActionButton67.Size = New System.Drawing.Size(65, 28)
        Me.ActionButton67.TabIndex = 15
        Me.ActionButton67.Text = StringTable.Lookup(-559007926)
        Me.ActionButton67.UseVisualStyleBackColor = True
        '
        'Input68
        '
        Me.Input68.Font = New System.Drawing.Font(StringTable.Lookup(-559008035), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Input68.Location = New System.Drawing.Point(98, 100)
        Me.Input68.MaxLength = 260
        Me.Input68.Name = StringTable.Lookup(-559009722)
        Me.Input68.Size = New System.Drawing.Size(298, 23)
        Me.Input68.TabIndex = 14
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font(StringTable.Lookup(-559008035), 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(98, 79)
        Me.Label2.Name = StringTable.Lookup(-559009701)
        Me.Label2.Size = New System.Drawing.Size(89, 17)
        Me.Label2.TabIndex = 16
        Me.Label2.Text = StringTable.Lookup(-559008928)
        '
        'Picture66
        '
        Me.Picture66.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture66.Image = ImageResources.dbase
        Me.Picture66.Location = New System.Drawing.Point(3, 3)
        Me.Picture66.Name = StringTable.Lookup(-559009367)
        Me.Picture66.Size = New System.Drawing.Size(558, 68)
        Me.Picture66.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Picture66.TabIndex = 13
        Me.Picture66.TabStop = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.FloralWhite
        Me.TabPage1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabPage1.Controls.Add(Me.ComboBox1)
        Me.TabPage1.Controls.Add(Me.ActionButton15)
        Me.TabPage1.Controls.Add(Me.Input16)
        Me.TabPage1.Controls.Add(Me.Caption17)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = StringTable.Lookup(-559009349)
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(564, 331)
        Me.TabPage1.TabIndex = 1
        Me.TabPage1.Text = StringTable.Lookup(-559009387)
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.BackColor = System.Drawing.Color.Linen
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.ForeColor = System.Drawing.Color.Black
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(61, 130)
        Me.ComboBox1.Name = StringTable.Lookup(-559009378)
        Me.ComboBox1.Size = New System.Drawing.Size(441, 27)
        Me.ComboBox1.TabIndex = 7
        '
        'ActionButton15
        '
        Me.ActionButton15.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ActionButton15.Font = New System.Drawing.Font(StringTable.Lookup(-559008035), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActionButton15.Location = New System.Drawing.Point(172, 100)
        Me.ActionButton15.Name = StringTable.Lookup(-559009304)
        Me.ActionButton15.Size = New System.Drawing.Size(219, 27)
        Me.ActionButton15.TabIndex = 11
        Me.ActionButton15.Text = StringTable.Lookup(-559009338)
        Me.ActionButton15.UseVisualStyleBackColor = True
        '
        'Input16
        '
        Me.Input16.BackColor = System.Drawing.Color.White
        Me.Input16.Font = New System.Drawing.Font(StringTable.Lookup(-559008035), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Input16.Location = New System.Drawing.Point(6, 158)
        Me.Input16.Multiline = True
        Me.Input16.Name = StringTable.Lookup(-559009326)
        Me.Input16.ReadOnly = True
        Me.Input16.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.Input16.Size = New System.Drawing.Size(549, 157)
        Me.Input16.TabIndex = 8
        Me.Input16.WordWrap = False
        '
        'Caption17
        '
        Me.Caption17.BackColor = System.Drawing.Color.Ivory
        Me.Caption17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Caption17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Caption17.Font = New System.Drawing.Font(StringTable.Lookup(-559008035), 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Caption17.Location = New System.Drawing.Point(26, 19)
        Me.Caption17.Name = StringTable.Lookup(-559009491)
        Me.Caption17.Size = New System.Drawing.Size(520, 77)
        Me.Caption17.TabIndex = 6
        Me.Caption17.Text = resources.GetString(StringTable.Lookup(-559009485))
        '
        'Tab57
        '
        Me.Tab57.BackColor = System.Drawing.Color.FloralWhite
        Me.Tab57.Controls.Add(Me.Button3)
        Me.Tab57.Controls.Add(Me.Button4)
        Me.Tab57.Controls.Add(Me.Caption62)
        Me.Tab57.Controls.Add(Me.Caption59)
        Me.Tab57.Controls.Add(Me.Picture60)
        Me.Tab57.Controls.Add(Me.Picture61)
        Me.Tab57.Controls.Add(Me.Picture58)
        Me.Tab57.Location = New System.Drawing.Point(4, 25)
        Me.Tab57.Name = StringTable.Lookup(-559009524)
        Me.Tab57.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab57.Size = New System.Drawing.Size(564, 331)
        Me.Tab57.TabIndex = 6
        Me.Tab57.Text = StringTable.Lookup(-558928216)
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.GreenYellow
        Me.Button3.Image = ImageResources.folder_16_h
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.Location = New System.Drawing.Point(303, 237)
        Me.Button3.Name = StringTable.Lookup(-559009508)
        Me.Button3.Size = New System.Drawing.Size(237, 58)
        Me.Button3.TabIndex = 25
        Me.Button3.TabStop = False
        Me.Button3.Text = StringTable.Lookup(-559009419)
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.GreenYellow
        Me.Button4.Image = ImageResources.add_16_net_h
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.Location = New System.Drawing.Point(24, 237)
        Me.Button4.Name = StringTable.Lookup(-559009465)
        Me.Button4.Size = New System.Drawing.Size(237, 58)
        Me.Button4.TabIndex = 24
        Me.Button4.TabStop = False
        Me.Button4.Text = StringTable.Lookup(-559009444)
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Caption62
        '
        Me.Caption62.Location = New System.Drawing.Point(74, 175)
        Me.Caption62.Name = StringTable.Lookup(-559018319)
        Me.Caption62.Size = New System.Drawing.Size(484, 44)
        Me.Caption62.TabIndex = 4
        Me.Caption62.Text = StringTable.Lookup(-559009701)
        '
        'Caption59
        '
        Me.Caption59.Location = New System.Drawing.Point(74, 112)
        Me.Caption59.Name = StringTable.Lookup(-559018368)
        Me.Caption59.Size = New System.Drawing.Size(484, 62)
        Me.Caption59.TabIndex = 1
        Me.Caption59.Text = StringTable.Lookup(-559009213)
        '
        'Picture60
        '
        Me.Picture60.Image = ImageResources.green_smiley
        Me.Picture60.Location = New System.Drawing.Point(28, 170)
        Me.Picture60.Name = StringTable.Lookup(-559018349)
        Me.Picture60.Size = New System.Drawing.Size(36, 36)
        Me.Picture60.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Picture60.TabIndex = 3
        Me.Picture60.TabStop = False
        '
        'Picture61
        '
        Me.Picture61.Image = ImageResources.green_smiley
        Me.Picture61.Location = New System.Drawing.Point(28, 106)
        Me.Picture61.Name = StringTable.Lookup(-559018269)
        Me.Picture61.Size = New System.Drawing.Size(36, 36)
        Me.Picture61.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Picture61.TabIndex = 2
        Me.Picture61.TabStop = False
        '
        'Picture58
        '
        Me.Picture58.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Picture58.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture58.Image = ImageResources.connection_header
        Me.Picture58.InitialImage = Nothing
        Me.Picture58.Location = New System.Drawing.Point(3, 3)
        Me.Picture58.Name = StringTable.Lookup(-559018253)
        Me.Picture58.Size = New System.Drawing.Size(558, 61)
        Me.Picture58.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Picture58.TabIndex = 0
        Me.Picture58.TabStop = False
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.Color.Transparent
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = StringTable.Lookup(-559012121)
        Me.Picture1.Size = New System.Drawing.Size(596, 42)
        Me.Picture1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Picture1.TabIndex = 15
        Me.Picture1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Button5)
        Me.Panel1.Controls.Add(Me.Button6)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 430)
        Me.Panel1.Name = StringTable.Lookup(-559012208)
        Me.Panel1.Size = New System.Drawing.Size(596, 114)
        Me.Panel1.TabIndex = 22
        '
        'Button5
        '
        Me.Button5.Image = ImageResources.close_button
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button5.Location = New System.Drawing.Point(361, 12)
        Me.Button5.Name = StringTable.Lookup(-559018304)
        Me.Button5.Size = New System.Drawing.Size(187, 83)
        Me.Button5.TabIndex = 24
        Me.Button5.Text = StringTable.Lookup(-559006915)
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Image = ImageResources.start_button
        Me.Button6.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button6.Location = New System.Drawing.Point(48, 12)
        Me.Button6.Name = StringTable.Lookup(-559018282)
        Me.Button6.Size = New System.Drawing.Size(187, 83)
        Me.Button6.TabIndex = 23
        Me.Button6.Text = StringTable.Lookup(-559018461)
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label3.Font = New System.Drawing.Font(StringTable.Lookup(-559008035), 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DarkRed
        Me.Label3.Location = New System.Drawing.Point(0, 97)
        Me.Label3.Name = StringTable.Lookup(-559018435)
        Me.Label3.Size = New System.Drawing.Size(596, 17)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = StringTable.Lookup(-559018476)
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label3.Visible = False
        '
        'MainForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(596, 544)
        Me.Controls.Add(Me.Tabs3)
        Me.Controls.Add(Me.Caption2)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font(StringTable.Lookup(-559008035), 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = StringTable.Lookup(-559018411)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tabs3.ResumeLayout(False)
        Me.Tab18.ResumeLayout(False)
        Me.Tab18.PerformLayout()
        CType(Me.Picture20, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab4.ResumeLayout(False)
        Me.Group6.ResumeLayout(False)
        Me.Group6.PerformLayout()
        CType(Me.Picture14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab27.ResumeLayout(False)
        Me.Tab27.PerformLayout()
        Me.Group31.ResumeLayout(False)
        Me.Group31.PerformLayout()
        CType(Me.Picture28, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab43.ResumeLayout(False)
        Me.Tab43.PerformLayout()
        CType(Me.Picture44, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab48.ResumeLayout(False)
        Me.Tab48.PerformLayout()
        CType(Me.Picture49, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab65.ResumeLayout(False)
        Me.Tab65.PerformLayout()
        CType(Me.Picture66, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.Tab57.ResumeLayout(False)
        Me.Tab57.PerformLayout()
        CType(Me.Picture60, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture61, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture58, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Caption2 As Label
    Friend WithEvents Tabs3 As TabControl
    Friend WithEvents Tab18 As TabPage
    Friend WithEvents Button1 As Button
    Friend WithEvents Caption26 As Label
    Friend WithEvents Listing21 As ListView
    Friend WithEvents Column22 As ColumnHeader
    Friend WithEvents Column23 As ColumnHeader
    Friend WithEvents Column24 As ColumnHeader
    Friend WithEvents Column25 As ColumnHeader
    Friend WithEvents Picture20 As PictureBox
    Friend WithEvents Caption19 As Label
    Friend WithEvents Tab4 As TabPage
    Friend WithEvents Group6 As GroupBox
    Friend WithEvents ActionButton7 As Button
    Friend WithEvents Input8 As TextBox
    Friend WithEvents ActionButton9 As Button
    Friend WithEvents ActionButton10 As Button
    Friend WithEvents Input11 As TextBox
    Friend WithEvents Caption12 As Label
    Friend WithEvents Caption13 As Label
    Friend WithEvents Picture14 As PictureBox
    Friend WithEvents Tab27 As TabPage
    Friend WithEvents ActionButton42 As Button
    Friend WithEvents ActionButton40 As Button
    Friend WithEvents ActionButton41 As Button
    Friend WithEvents Caption29 As Label
    Friend WithEvents Caption30 As Label
    Friend WithEvents Group31 As GroupBox
    Friend WithEvents Caption32 As Label
    Friend WithEvents Caption33 As Label
    Friend WithEvents Input34 As TextBox
    Friend WithEvents Input35 As TextBox
    Friend WithEvents Option36 As RadioButton
    Friend WithEvents Option37 As RadioButton
    Friend WithEvents Input38 As TextBox
    Friend WithEvents Input39 As TextBox
    Friend WithEvents Picture28 As PictureBox
    Friend WithEvents Tab43 As TabPage
    Friend WithEvents ActionButton45 As Button
    Friend WithEvents Input46 As TextBox
    Friend WithEvents Caption47 As Label
    Friend WithEvents Picture44 As PictureBox
    Friend WithEvents Tab48 As TabPage
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents Caption63 As Label
    Friend WithEvents Input64 As TextBox
    Friend WithEvents Caption53 As Label
    Friend WithEvents Caption54 As Label
    Friend WithEvents Input55 As TextBox
    Friend WithEvents Input56 As TextBox
    Friend WithEvents ActionButton50 As Button
    Friend WithEvents Input51 As TextBox
    Friend WithEvents Caption52 As Label
    Friend WithEvents Picture49 As PictureBox
    Friend WithEvents Tab65 As TabPage
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents Button2 As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents ActionButton67 As Button
    Friend WithEvents Input68 As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Picture66 As PictureBox
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents ActionButton15 As Button
    Friend WithEvents Input16 As TextBox
    Friend WithEvents Caption17 As Label
    Friend WithEvents Tab57 As TabPage
    Friend WithEvents Button3 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Caption62 As Label
    Friend WithEvents Caption59 As Label
    Friend WithEvents Picture60 As PictureBox
    Friend WithEvents Picture61 As PictureBox
    Friend WithEvents Picture58 As PictureBox
    Friend WithEvents Picture1 As PictureBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Button5 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents Label3 As Label
End Class
