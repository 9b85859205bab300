Partial Class Form1
    Inherits System.Windows.Forms.Form

    'ПРИМЕЧАНИЕ. Следующая процедура является обязательной для конструктора форм Windows Forms
    'Для ее изменения используйте конструктор форм Windows Form.  
    'Не изменяйте ее в редакторе исходного кода.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ФайлToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.open_all_spawn = New System.Windows.Forms.ToolStripMenuItem
        Me.open_level_spawn = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.save_spawn = New System.Windows.Forms.ToolStripMenuItem
        Me.СохранитьКакToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.exit_ = New System.Windows.Forms.ToolStripMenuItem
        Me.РеToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ДобавитьОбъектToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.УдалитьОбъектToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.add_to_Base = New System.Windows.Forms.ToolStripMenuItem
        Me.УдалитьОбъектИзБазыToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.НастройкиToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.MAPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ПомощьToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.СправкаToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ОПрограммеToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenFileDlgSpawn = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialogSpawn = New System.Windows.Forms.SaveFileDialog
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.GroupBox21 = New System.Windows.Forms.GroupBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.GroupBox20 = New System.Windows.Forms.GroupBox
        Me.TextBoxNomer_Game = New System.Windows.Forms.TextBox
        Me.GroupBox18 = New System.Windows.Forms.GroupBox
        Me.TextBoxWP_X = New System.Windows.Forms.TextBox
        Me.TextBoxWP_Y = New System.Windows.Forms.TextBox
        Me.TextBoxWP_Z = New System.Windows.Forms.TextBox
        Me.GroupBox16 = New System.Windows.Forms.GroupBox
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.GroupBox19 = New System.Windows.Forms.GroupBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.TextBox_Search_Game = New System.Windows.Forms.TextBox
        Me.ListBoxWP = New System.Windows.Forms.ListBox
        Me.ListBoxGame = New System.Windows.Forms.ListBox
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.ListBoxAdd = New System.Windows.Forms.ListBox
        Me.ComboBoxAddGroup = New System.Windows.Forms.ComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.ButtonOpc = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.TextBoxPut_object = New System.Windows.Forms.TextBox
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.TextBoxClass = New System.Windows.Forms.TextBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.ComboBoxLevel_ID = New System.Windows.Forms.ComboBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.TextBoxScript = New System.Windows.Forms.TextBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.TextBoxNazv_sekt = New System.Windows.Forms.TextBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.TextBoxEntity = New System.Windows.Forms.TextBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.TextBoxVectorZ = New System.Windows.Forms.TextBox
        Me.TextBoxVectorY = New System.Windows.Forms.TextBox
        Me.TextBoxVectorX = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.TextBoxZ = New System.Windows.Forms.TextBox
        Me.TextBoxY = New System.Windows.Forms.TextBox
        Me.TextBoxX = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.TextBoxNomer_Object = New System.Windows.Forms.TextBox
        Me.GroupBox17 = New System.Windows.Forms.GroupBox
        Me.TextBoxKol = New System.Windows.Forms.TextBox
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.TextBoxVer = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.RadioButtonEntity = New System.Windows.Forms.RadioButton
        Me.RadioButtonNazv = New System.Windows.Forms.RadioButton
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.MenuStrip1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ФайлToolStripMenuItem, Me.РеToolStripMenuItem, Me.ПомощьToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(840, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ФайлToolStripMenuItem
        '
        Me.ФайлToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.open_all_spawn, Me.open_level_spawn, Me.ToolStripSeparator1, Me.save_spawn, Me.СохранитьКакToolStripMenuItem, Me.ToolStripSeparator2, Me.exit_})
        Me.ФайлToolStripMenuItem.Name = "ФайлToolStripMenuItem"
        Me.ФайлToolStripMenuItem.Size = New System.Drawing.Size(45, 20)
        Me.ФайлToolStripMenuItem.Text = "Файл"
        '
        'open_all_spawn
        '
        Me.open_all_spawn.Name = "open_all_spawn"
        Me.open_all_spawn.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.open_all_spawn.Size = New System.Drawing.Size(227, 22)
        Me.open_all_spawn.Text = "Открыть ""all.spawn"""
        '
        'open_level_spawn
        '
        Me.open_level_spawn.Enabled = False
        Me.open_level_spawn.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.open_level_spawn.Name = "open_level_spawn"
        Me.open_level_spawn.Size = New System.Drawing.Size(227, 22)
        Me.open_level_spawn.Text = "Открыть ""level.spawn"""
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(224, 6)
        '
        'save_spawn
        '
        Me.save_spawn.Enabled = False
        Me.save_spawn.Name = "save_spawn"
        Me.save_spawn.Size = New System.Drawing.Size(227, 22)
        Me.save_spawn.Text = "Сохранить"
        '
        'СохранитьКакToolStripMenuItem
        '
        Me.СохранитьКакToolStripMenuItem.Name = "СохранитьКакToolStripMenuItem"
        Me.СохранитьКакToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.СохранитьКакToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.СохранитьКакToolStripMenuItem.Text = "Сохранить как..."
        Me.СохранитьКакToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(224, 6)
        '
        'exit_
        '
        Me.exit_.Name = "exit_"
        Me.exit_.Size = New System.Drawing.Size(227, 22)
        Me.exit_.Text = "Exit"
        '
        'РеToolStripMenuItem
        '
        Me.РеToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ДобавитьОбъектToolStripMenuItem, Me.УдалитьОбъектToolStripMenuItem, Me.ToolStripSeparator3, Me.add_to_Base, Me.УдалитьОбъектИзБазыToolStripMenuItem, Me.ToolStripSeparator4, Me.НастройкиToolStripMenuItem1, Me.MAPToolStripMenuItem})
        Me.РеToolStripMenuItem.Name = "РеToolStripMenuItem"
        Me.РеToolStripMenuItem.Size = New System.Drawing.Size(104, 20)
        Me.РеToolStripMenuItem.Text = "Редактирование"
        '
        'ДобавитьОбъектToolStripMenuItem
        '
        Me.ДобавитьОбъектToolStripMenuItem.Enabled = False
        Me.ДобавитьОбъектToolStripMenuItem.Name = "ДобавитьОбъектToolStripMenuItem"
        Me.ДобавитьОбъектToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Insert), System.Windows.Forms.Keys)
        Me.ДобавитьОбъектToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.ДобавитьОбъектToolStripMenuItem.Text = "Добавить объект"
        '
        'УдалитьОбъектToolStripMenuItem
        '
        Me.УдалитьОбъектToolStripMenuItem.Enabled = False
        Me.УдалитьОбъектToolStripMenuItem.Name = "УдалитьОбъектToolStripMenuItem"
        Me.УдалитьОбъектToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Delete), System.Windows.Forms.Keys)
        Me.УдалитьОбъектToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.УдалитьОбъектToolStripMenuItem.Text = "Удалить объект"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(220, 6)
        '
        'add_to_Base
        '
        Me.add_to_Base.Enabled = False
        Me.add_to_Base.Name = "add_to_Base"
        Me.add_to_Base.Size = New System.Drawing.Size(223, 22)
        Me.add_to_Base.Text = "Добавить объект в базу..."
        '
        'УдалитьОбъектИзБазыToolStripMenuItem
        '
        Me.УдалитьОбъектИзБазыToolStripMenuItem.Name = "УдалитьОбъектИзБазыToolStripMenuItem"
        Me.УдалитьОбъектИзБазыToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.УдалитьОбъектИзБазыToolStripMenuItem.Text = "Удалить объект из базы..."
        Me.УдалитьОбъектИзБазыToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(220, 6)
        '
        'НастройкиToolStripMenuItem1
        '
        Me.НастройкиToolStripMenuItem1.Enabled = False
        Me.НастройкиToolStripMenuItem1.Name = "НастройкиToolStripMenuItem1"
        Me.НастройкиToolStripMenuItem1.Size = New System.Drawing.Size(223, 22)
        Me.НастройкиToolStripMenuItem1.Text = "Настройки"
        '
        'MAPToolStripMenuItem
        '
        Me.MAPToolStripMenuItem.Enabled = False
        Me.MAPToolStripMenuItem.Name = "MAPToolStripMenuItem"
        Me.MAPToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.MAPToolStripMenuItem.Text = "MAP"
        '
        'ПомощьToolStripMenuItem
        '
        Me.ПомощьToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.СправкаToolStripMenuItem, Me.ОПрограммеToolStripMenuItem})
        Me.ПомощьToolStripMenuItem.Name = "ПомощьToolStripMenuItem"
        Me.ПомощьToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.ПомощьToolStripMenuItem.Text = "Помощь"
        '
        'СправкаToolStripMenuItem
        '
        Me.СправкаToolStripMenuItem.Enabled = False
        Me.СправкаToolStripMenuItem.Name = "СправкаToolStripMenuItem"
        Me.СправкаToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.СправкаToolStripMenuItem.Text = "Справка"
        '
        'ОПрограммеToolStripMenuItem
        '
        Me.ОПрограммеToolStripMenuItem.Name = "ОПрограммеToolStripMenuItem"
        Me.ОПрограммеToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.ОПрограммеToolStripMenuItem.Text = "О программе"
        '
        'OpenFileDlgSpawn
        '
        '
        'SaveFileDialogSpawn
        '
        '
        'Timer1
        '
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.TextBox4)
        Me.TabPage3.Controls.Add(Me.TextBox3)
        Me.TabPage3.Controls.Add(Me.TextBox2)
        Me.TabPage3.Controls.Add(Me.Panel1)
        Me.TabPage3.Controls.Add(Me.Button8)
        Me.TabPage3.Controls.Add(Me.Button7)
        Me.TabPage3.Controls.Add(Me.GroupBox21)
        Me.TabPage3.Controls.Add(Me.GroupBox20)
        Me.TabPage3.Controls.Add(Me.GroupBox18)
        Me.TabPage3.Controls.Add(Me.GroupBox16)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(832, 474)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Раздел GAME"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TextBox4
        '
        Me.TextBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextBox4.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(290, 460)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(44, 11)
        Me.TextBox4.TabIndex = 10
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox3
        '
        Me.TextBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextBox3.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(249, 460)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(35, 11)
        Me.TextBox3.TabIndex = 10
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBox2
        '
        Me.TextBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextBox2.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(208, 460)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(35, 11)
        Me.TextBox2.TabIndex = 10
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.AutoScroll = True
        Me.Panel1.AutoScrollMargin = New System.Drawing.Size(1, 1)
        Me.Panel1.AutoSize = True
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Location = New System.Drawing.Point(208, 43)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(628, 419)
        Me.Panel1.TabIndex = 9
        '
        'PictureBox1
        '
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Enabled = False
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(0, 58)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(623, 358)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'Button8
        '
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(622, 3)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(84, 38)
        Me.Button8.TabIndex = 8
        Me.Button8.Text = "Получ. из сохранения"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button7.Location = New System.Drawing.Point(281, 2)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(90, 39)
        Me.Button7.TabIndex = 7
        Me.Button7.Text = "Принять изменения"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'GroupBox21
        '
        Me.GroupBox21.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox21.Controls.Add(Me.ComboBox1)
        Me.GroupBox21.Location = New System.Drawing.Point(712, 0)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(120, 37)
        Me.GroupBox21.TabIndex = 5
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "Уровень"
        '
        'ComboBox1
        '
        Me.ComboBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox1.Enabled = False
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.ItemHeight = 13
        Me.ComboBox1.Items.AddRange(New Object() {"l01_escape", "l02_garbage", "l03_agroprom", "l03u_agr_underground", "l04_darkvalley", "l04u_labx18", "l05_bar", "l06_rostok", "l07_military", "l08_yantar", "l08u_brainlab", "l10_radar", "l10u_bunker", "l11_pripyat", "l12_stancia", "l12_stancia_2", "l12u_control_monolith", "l12u_sarcofag"})
        Me.ComboBox1.Location = New System.Drawing.Point(0, 13)
        Me.ComboBox1.MaxDropDownItems = 30
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(117, 21)
        Me.ComboBox1.TabIndex = 0
        Me.ComboBox1.Text = "l01_escape"
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.TextBoxNomer_Game)
        Me.GroupBox20.Location = New System.Drawing.Point(209, 0)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(66, 37)
        Me.GroupBox20.TabIndex = 4
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Номер т."
        '
        'TextBoxNomer_Game
        '
        Me.TextBoxNomer_Game.Location = New System.Drawing.Point(0, 14)
        Me.TextBoxNomer_Game.Name = "TextBoxNomer_Game"
        Me.TextBoxNomer_Game.Size = New System.Drawing.Size(66, 20)
        Me.TextBoxNomer_Game.TabIndex = 0
        Me.TextBoxNomer_Game.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.TextBoxWP_X)
        Me.GroupBox18.Controls.Add(Me.TextBoxWP_Y)
        Me.GroupBox18.Controls.Add(Me.TextBoxWP_Z)
        Me.GroupBox18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.GroupBox18.Location = New System.Drawing.Point(423, 0)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(193, 37)
        Me.GroupBox18.TabIndex = 3
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Коорд. X      Коорд. Z       Коорд. Y"
        '
        'TextBoxWP_X
        '
        Me.TextBoxWP_X.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TextBoxWP_X.Location = New System.Drawing.Point(0, 14)
        Me.TextBoxWP_X.Name = "TextBoxWP_X"
        Me.TextBoxWP_X.Size = New System.Drawing.Size(58, 20)
        Me.TextBoxWP_X.TabIndex = 0
        Me.TextBoxWP_X.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxWP_Y
        '
        Me.TextBoxWP_Y.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TextBoxWP_Y.Location = New System.Drawing.Point(129, 14)
        Me.TextBoxWP_Y.Name = "TextBoxWP_Y"
        Me.TextBoxWP_Y.Size = New System.Drawing.Size(58, 20)
        Me.TextBoxWP_Y.TabIndex = 2
        Me.TextBoxWP_Y.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxWP_Z
        '
        Me.TextBoxWP_Z.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TextBoxWP_Z.Location = New System.Drawing.Point(65, 14)
        Me.TextBoxWP_Z.Name = "TextBoxWP_Z"
        Me.TextBoxWP_Z.Size = New System.Drawing.Size(58, 20)
        Me.TextBoxWP_Z.TabIndex = 1
        Me.TextBoxWP_Z.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox16
        '
        Me.GroupBox16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox16.Controls.Add(Me.Button10)
        Me.GroupBox16.Controls.Add(Me.Button11)
        Me.GroupBox16.Controls.Add(Me.Button9)
        Me.GroupBox16.Controls.Add(Me.GroupBox19)
        Me.GroupBox16.Controls.Add(Me.ListBoxWP)
        Me.GroupBox16.Controls.Add(Me.ListBoxGame)
        Me.GroupBox16.Location = New System.Drawing.Point(-4, 0)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(207, 473)
        Me.GroupBox16.TabIndex = 0
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "                           Название"
        '
        'Button10
        '
        Me.Button10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button10.Enabled = False
        Me.Button10.Location = New System.Drawing.Point(74, 286)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(68, 22)
        Me.Button10.TabIndex = 9
        Me.Button10.Text = "Изменить"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button11.Enabled = False
        Me.Button11.Location = New System.Drawing.Point(4, 260)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(90, 22)
        Me.Button11.TabIndex = 8
        Me.Button11.Text = "Добавить путь"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button9.Enabled = False
        Me.Button9.Location = New System.Drawing.Point(100, 260)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(106, 22)
        Me.Button9.TabIndex = 8
        Me.Button9.Text = "Добавить точку"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.Button6)
        Me.GroupBox19.Controls.Add(Me.TextBox_Search_Game)
        Me.GroupBox19.Location = New System.Drawing.Point(5, 10)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(201, 41)
        Me.GroupBox19.TabIndex = 4
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "Поиск"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(121, 14)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(75, 21)
        Me.Button6.TabIndex = 1
        Me.Button6.Text = "Следующий"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'TextBox_Search_Game
        '
        Me.TextBox_Search_Game.Location = New System.Drawing.Point(0, 15)
        Me.TextBox_Search_Game.Name = "TextBox_Search_Game"
        Me.TextBox_Search_Game.Size = New System.Drawing.Size(115, 20)
        Me.TextBox_Search_Game.TabIndex = 0
        '
        'ListBoxWP
        '
        Me.ListBoxWP.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ListBoxWP.FormattingEnabled = True
        Me.ListBoxWP.HorizontalScrollbar = True
        Me.ListBoxWP.Location = New System.Drawing.Point(5, 314)
        Me.ListBoxWP.Name = "ListBoxWP"
        Me.ListBoxWP.Size = New System.Drawing.Size(201, 160)
        Me.ListBoxWP.TabIndex = 1
        '
        'ListBoxGame
        '
        Me.ListBoxGame.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ListBoxGame.FormattingEnabled = True
        Me.ListBoxGame.HorizontalScrollbar = True
        Me.ListBoxGame.Location = New System.Drawing.Point(6, 50)
        Me.ListBoxGame.Name = "ListBoxGame"
        Me.ListBoxGame.Size = New System.Drawing.Size(201, 199)
        Me.ListBoxGame.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox9)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(832, 474)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Раздел SPAWN"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox9.Controls.Add(Me.CheckBox2)
        Me.GroupBox9.Controls.Add(Me.Button3)
        Me.GroupBox9.Controls.Add(Me.CheckBox1)
        Me.GroupBox9.Controls.Add(Me.Button2)
        Me.GroupBox9.Controls.Add(Me.ListBoxAdd)
        Me.GroupBox9.Controls.Add(Me.ComboBoxAddGroup)
        Me.GroupBox9.Location = New System.Drawing.Point(629, 0)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(203, 466)
        Me.GroupBox9.TabIndex = 2
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Добавить объект"
        '
        'CheckBox2
        '
        Me.CheckBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(6, 390)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(167, 17)
        Me.CheckBox2.TabIndex = 5
        Me.CheckBox2.Text = "Добавлять объект кл.  ""F6"""
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button3.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button3.Location = New System.Drawing.Point(119, 436)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(66, 24)
        Me.Button3.TabIndex = 4
        Me.Button3.Text = "Заменить"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(6, 413)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(193, 17)
        Me.CheckBox1.TabIndex = 3
        Me.CheckBox1.Text = "Получать координаты из сохран."
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button2.Location = New System.Drawing.Point(18, 436)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(68, 24)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Добавить"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'ListBoxAdd
        '
        Me.ListBoxAdd.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListBoxAdd.FormattingEnabled = True
        Me.ListBoxAdd.Location = New System.Drawing.Point(6, 51)
        Me.ListBoxAdd.Name = "ListBoxAdd"
        Me.ListBoxAdd.Size = New System.Drawing.Size(194, 329)
        Me.ListBoxAdd.TabIndex = 1
        '
        'ComboBoxAddGroup
        '
        Me.ComboBoxAddGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBoxAddGroup.FormattingEnabled = True
        Me.ComboBoxAddGroup.Location = New System.Drawing.Point(6, 19)
        Me.ComboBoxAddGroup.Name = "ComboBoxAddGroup"
        Me.ComboBoxAddGroup.Size = New System.Drawing.Size(194, 21)
        Me.ComboBoxAddGroup.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.ButtonOpc)
        Me.GroupBox2.Controls.Add(Me.Button5)
        Me.GroupBox2.Controls.Add(Me.Button4)
        Me.GroupBox2.Controls.Add(Me.GroupBox8)
        Me.GroupBox2.Controls.Add(Me.GroupBox13)
        Me.GroupBox2.Controls.Add(Me.GroupBox10)
        Me.GroupBox2.Controls.Add(Me.GroupBox7)
        Me.GroupBox2.Controls.Add(Me.GroupBox5)
        Me.GroupBox2.Controls.Add(Me.GroupBox4)
        Me.GroupBox2.Controls.Add(Me.GroupBox6)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Location = New System.Drawing.Point(189, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(434, 478)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Параметры объекта"
        '
        'ButtonOpc
        '
        Me.ButtonOpc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonOpc.Enabled = False
        Me.ButtonOpc.Location = New System.Drawing.Point(236, 100)
        Me.ButtonOpc.Name = "ButtonOpc"
        Me.ButtonOpc.Size = New System.Drawing.Size(103, 43)
        Me.ButtonOpc.TabIndex = 15
        Me.ButtonOpc.Text = "Дополнительные параметры"
        Me.ButtonOpc.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button5.Location = New System.Drawing.Point(340, 100)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(94, 43)
        Me.Button5.TabIndex = 14
        Me.Button5.Text = "Получить коорд. из сохр."
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Button4.Location = New System.Drawing.Point(304, 149)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(117, 43)
        Me.Button4.TabIndex = 13
        Me.Button4.Text = "Принять изменения"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.TextBoxPut_object)
        Me.GroupBox8.Location = New System.Drawing.Point(11, 149)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(283, 43)
        Me.GroupBox8.TabIndex = 10
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "путь к объекту\имя файла (без расширения)"
        '
        'TextBoxPut_object
        '
        Me.TextBoxPut_object.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxPut_object.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxPut_object.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.TextBoxPut_object.Location = New System.Drawing.Point(1, 15)
        Me.TextBoxPut_object.Name = "TextBoxPut_object"
        Me.TextBoxPut_object.Size = New System.Drawing.Size(282, 22)
        Me.TextBoxPut_object.TabIndex = 5
        '
        'GroupBox13
        '
        Me.GroupBox13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox13.Controls.Add(Me.TextBoxClass)
        Me.GroupBox13.Location = New System.Drawing.Point(175, 105)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(60, 38)
        Me.GroupBox13.TabIndex = 12
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Story ID"
        '
        'TextBoxClass
        '
        Me.TextBoxClass.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxClass.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.TextBoxClass.Location = New System.Drawing.Point(0, 12)
        Me.TextBoxClass.Name = "TextBoxClass"
        Me.TextBoxClass.Size = New System.Drawing.Size(60, 22)
        Me.TextBoxClass.TabIndex = 13
        Me.TextBoxClass.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox10
        '
        Me.GroupBox10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox10.Controls.Add(Me.TextBox5)
        Me.GroupBox10.Controls.Add(Me.ComboBoxLevel_ID)
        Me.GroupBox10.Location = New System.Drawing.Point(11, 105)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(158, 38)
        Me.GroupBox10.TabIndex = 11
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Level_ID"
        '
        'TextBox5
        '
        Me.TextBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(1, 14)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(36, 21)
        Me.TextBox5.TabIndex = 12
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ComboBoxLevel_ID
        '
        Me.ComboBoxLevel_ID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBoxLevel_ID.FormattingEnabled = True
        Me.ComboBoxLevel_ID.ItemHeight = 13
        Me.ComboBoxLevel_ID.Items.AddRange(New Object() {"Не изменять", "l01_escape", "l02_garbage", "l03_agroprom", "l03u_agr_underground", "l04_darkvalley", "l04u_labx18", "l05_bar", "l06_rostok", "l07_military", "l08_yantar", "l08u_brainlab", "l10_radar", "l10u_bunker", "l11_pripyat", "l12_stancia", "l12_stancia_2", "l12u_control_monolith", "l12u_sarcofag"})
        Me.ComboBoxLevel_ID.Location = New System.Drawing.Point(38, 14)
        Me.ComboBoxLevel_ID.MaxDropDownItems = 25
        Me.ComboBoxLevel_ID.Name = "ComboBoxLevel_ID"
        Me.ComboBoxLevel_ID.Size = New System.Drawing.Size(120, 21)
        Me.ComboBoxLevel_ID.TabIndex = 11
        Me.ComboBoxLevel_ID.Tag = ""
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.Controls.Add(Me.TextBoxScript)
        Me.GroupBox7.Location = New System.Drawing.Point(11, 192)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(423, 287)
        Me.GroupBox7.TabIndex = 9
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Скрипт"
        '
        'TextBoxScript
        '
        Me.TextBoxScript.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxScript.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxScript.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.TextBoxScript.Location = New System.Drawing.Point(1, 14)
        Me.TextBoxScript.Multiline = True
        Me.TextBoxScript.Name = "TextBoxScript"
        Me.TextBoxScript.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBoxScript.Size = New System.Drawing.Size(421, 267)
        Me.TextBoxScript.TabIndex = 3
        Me.TextBoxScript.WordWrap = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.TextBoxNazv_sekt)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 61)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(220, 38)
        Me.GroupBox5.TabIndex = 8
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Имя объекта"
        '
        'TextBoxNazv_sekt
        '
        Me.TextBoxNazv_sekt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxNazv_sekt.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.TextBoxNazv_sekt.Location = New System.Drawing.Point(1, 13)
        Me.TextBoxNazv_sekt.Name = "TextBoxNazv_sekt"
        Me.TextBoxNazv_sekt.Size = New System.Drawing.Size(219, 22)
        Me.TextBoxNazv_sekt.TabIndex = 5
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.TextBoxEntity)
        Me.GroupBox4.Location = New System.Drawing.Point(8, 19)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(220, 38)
        Me.GroupBox4.TabIndex = 8
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Entity"
        '
        'TextBoxEntity
        '
        Me.TextBoxEntity.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxEntity.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.TextBoxEntity.Location = New System.Drawing.Point(0, 14)
        Me.TextBoxEntity.Name = "TextBoxEntity"
        Me.TextBoxEntity.Size = New System.Drawing.Size(219, 22)
        Me.TextBoxEntity.TabIndex = 4
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.TextBoxVectorZ)
        Me.GroupBox6.Controls.Add(Me.TextBoxVectorY)
        Me.GroupBox6.Controls.Add(Me.TextBoxVectorX)
        Me.GroupBox6.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.GroupBox6.Location = New System.Drawing.Point(234, 61)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(196, 35)
        Me.GroupBox6.TabIndex = 7
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Вектор  X     Вектор Y      Вектор Z"
        '
        'TextBoxVectorZ
        '
        Me.TextBoxVectorZ.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxVectorZ.Location = New System.Drawing.Point(66, 13)
        Me.TextBoxVectorZ.Name = "TextBoxVectorZ"
        Me.TextBoxVectorZ.Size = New System.Drawing.Size(58, 20)
        Me.TextBoxVectorZ.TabIndex = 7
        Me.TextBoxVectorZ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxVectorY
        '
        Me.TextBoxVectorY.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxVectorY.Location = New System.Drawing.Point(130, 13)
        Me.TextBoxVectorY.Name = "TextBoxVectorY"
        Me.TextBoxVectorY.Size = New System.Drawing.Size(58, 20)
        Me.TextBoxVectorY.TabIndex = 8
        Me.TextBoxVectorY.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxVectorX
        '
        Me.TextBoxVectorX.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxVectorX.Location = New System.Drawing.Point(2, 13)
        Me.TextBoxVectorX.Name = "TextBoxVectorX"
        Me.TextBoxVectorX.Size = New System.Drawing.Size(58, 20)
        Me.TextBoxVectorX.TabIndex = 6
        Me.TextBoxVectorX.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.TextBoxZ)
        Me.GroupBox3.Controls.Add(Me.TextBoxY)
        Me.GroupBox3.Controls.Add(Me.TextBoxX)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.GroupBox3.Location = New System.Drawing.Point(234, 19)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(196, 35)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Коорд. X       Коорд. Y      Коорд. Z"
        '
        'TextBoxZ
        '
        Me.TextBoxZ.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxZ.Location = New System.Drawing.Point(66, 13)
        Me.TextBoxZ.Name = "TextBoxZ"
        Me.TextBoxZ.Size = New System.Drawing.Size(58, 20)
        Me.TextBoxZ.TabIndex = 7
        Me.TextBoxZ.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxY
        '
        Me.TextBoxY.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxY.Location = New System.Drawing.Point(130, 13)
        Me.TextBoxY.Name = "TextBoxY"
        Me.TextBoxY.Size = New System.Drawing.Size(58, 20)
        Me.TextBoxY.TabIndex = 8
        Me.TextBoxY.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxX
        '
        Me.TextBoxX.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxX.Location = New System.Drawing.Point(2, 13)
        Me.TextBoxX.Name = "TextBoxX"
        Me.TextBoxX.Size = New System.Drawing.Size(58, 20)
        Me.TextBoxX.TabIndex = 6
        Me.TextBoxX.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.GroupBox15)
        Me.GroupBox1.Controls.Add(Me.GroupBox17)
        Me.GroupBox1.Controls.Add(Me.GroupBox14)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.GroupBox12)
        Me.GroupBox1.Controls.Add(Me.GroupBox11)
        Me.GroupBox1.Controls.Add(Me.ListBox1)
        Me.GroupBox1.Location = New System.Drawing.Point(-4, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(190, 473)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Объекты"
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.TextBoxNomer_Object)
        Me.GroupBox15.Location = New System.Drawing.Point(6, 19)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(73, 34)
        Me.GroupBox15.TabIndex = 15
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Номер об."
        '
        'TextBoxNomer_Object
        '
        Me.TextBoxNomer_Object.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxNomer_Object.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TextBoxNomer_Object.Location = New System.Drawing.Point(0, 14)
        Me.TextBoxNomer_Object.Name = "TextBoxNomer_Object"
        Me.TextBoxNomer_Object.Size = New System.Drawing.Size(73, 20)
        Me.TextBoxNomer_Object.TabIndex = 0
        Me.TextBoxNomer_Object.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.TextBoxKol)
        Me.GroupBox17.Location = New System.Drawing.Point(80, 19)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(55, 35)
        Me.GroupBox17.TabIndex = 13
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Кол-во"
        '
        'TextBoxKol
        '
        Me.TextBoxKol.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxKol.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TextBoxKol.Location = New System.Drawing.Point(0, 14)
        Me.TextBoxKol.Name = "TextBoxKol"
        Me.TextBoxKol.Size = New System.Drawing.Size(55, 20)
        Me.TextBoxKol.TabIndex = 0
        Me.TextBoxKol.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.TextBoxVer)
        Me.GroupBox14.Location = New System.Drawing.Point(137, 19)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(50, 35)
        Me.GroupBox14.TabIndex = 13
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Вер."
        '
        'TextBoxVer
        '
        Me.TextBoxVer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxVer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.TextBoxVer.Location = New System.Drawing.Point(0, 14)
        Me.TextBoxVer.Name = "TextBoxVer"
        Me.TextBoxVer.Size = New System.Drawing.Size(50, 20)
        Me.TextBoxVer.TabIndex = 0
        Me.TextBoxVer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(109, 74)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(76, 21)
        Me.Button1.TabIndex = 14
        Me.Button1.Text = "Следующий"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.TextBox1)
        Me.GroupBox12.Location = New System.Drawing.Point(6, 61)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(93, 38)
        Me.GroupBox12.TabIndex = 13
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Поиск"
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.TextBox1.Location = New System.Drawing.Point(0, 14)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(93, 22)
        Me.TextBox1.TabIndex = 12
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.RadioButtonEntity)
        Me.GroupBox11.Controls.Add(Me.RadioButtonNazv)
        Me.GroupBox11.Location = New System.Drawing.Point(6, 103)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(181, 33)
        Me.GroupBox11.TabIndex = 2
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Показывать"
        '
        'RadioButtonEntity
        '
        Me.RadioButtonEntity.AutoSize = True
        Me.RadioButtonEntity.Location = New System.Drawing.Point(6, 14)
        Me.RadioButtonEntity.Name = "RadioButtonEntity"
        Me.RadioButtonEntity.Size = New System.Drawing.Size(51, 17)
        Me.RadioButtonEntity.TabIndex = 0
        Me.RadioButtonEntity.Text = "Entity"
        Me.RadioButtonEntity.UseVisualStyleBackColor = True
        '
        'RadioButtonNazv
        '
        Me.RadioButtonNazv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButtonNazv.AutoSize = True
        Me.RadioButtonNazv.Location = New System.Drawing.Point(83, 13)
        Me.RadioButtonNazv.Name = "RadioButtonNazv"
        Me.RadioButtonNazv.Size = New System.Drawing.Size(92, 17)
        Me.RadioButtonNazv.TabIndex = 1
        Me.RadioButtonNazv.Text = "Имя объекта"
        Me.RadioButtonNazv.UseVisualStyleBackColor = True
        '
        'ListBox1
        '
        Me.ListBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.HorizontalScrollbar = True
        Me.ListBox1.Location = New System.Drawing.Point(4, 137)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(181, 329)
        Me.ListBox1.TabIndex = 1
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 24)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(840, 500)
        Me.TabControl1.TabIndex = 1
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(840, 524)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(750, 350)
        Me.Name = "Form1"
        Me.Text = "xrSpawner v0.13.1 Beta. Для патча 1.0004"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
