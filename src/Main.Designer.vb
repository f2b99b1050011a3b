<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.img_blizzard_ico = New System.Windows.Forms.PictureBox()
        Me.txtbox_quickdesc = New System.Windows.Forms.Label()
        Me.txtbox_authorsname = New System.Windows.Forms.Label()
        Me.txtbox_mapname = New System.Windows.Forms.Label()
        Me.label_mapdesc = New System.Windows.Forms.Label()
        Me.progressbar_pop = New System.Windows.Forms.ProgressBar()
        Me.stars = New System.Windows.Forms.Panel()
        Me.img_star_50 = New System.Windows.Forms.PictureBox()
        Me.img_star_40 = New System.Windows.Forms.PictureBox()
        Me.img_star_30 = New System.Windows.Forms.PictureBox()
        Me.img_star_20 = New System.Windows.Forms.PictureBox()
        Me.img_star_10 = New System.Windows.Forms.PictureBox()
        Me.chk_internet = New System.Windows.Forms.CheckBox()
        Me.btn_Play = New System.Windows.Forms.Button()
        Me.label_release = New System.Windows.Forms.Label()
        Me.btn_restore = New System.Windows.Forms.Button()
        Me.cmb_version = New System.Windows.Forms.ComboBox()
        Me.cmb_force = New System.Windows.Forms.ComboBox()
        Me.chk_texture = New System.Windows.Forms.CheckBox()
        Me.chk_window = New System.Windows.Forms.CheckBox()
        Me.chk_alttab = New System.Windows.Forms.CheckBox()
        Me.chk_confine = New System.Windows.Forms.CheckBox()
        Me.chk_fps = New System.Windows.Forms.CheckBox()
        Me.chk_debug = New System.Windows.Forms.CheckBox()
        Me.btn_selectai = New System.Windows.Forms.Button()
        Me.btn_selectmaps = New System.Windows.Forms.Button()
        Me.panel_color = New System.Windows.Forms.Panel()
        Me.ComboBox11 = New System.Windows.Forms.ComboBox()
        Me.ComboBox10 = New System.Windows.Forms.ComboBox()
        Me.ComboBox9 = New System.Windows.Forms.ComboBox()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.ComboBox12 = New System.Windows.Forms.ComboBox()
        Me.panel_race = New System.Windows.Forms.Panel()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.panel_type = New System.Windows.Forms.Panel()
        Me.plr1_type = New System.Windows.Forms.ComboBox()
        Me.plr2_type = New System.Windows.Forms.ComboBox()
        Me.plr6_type = New System.Windows.Forms.ComboBox()
        Me.plr3_type = New System.Windows.Forms.ComboBox()
        Me.plr5_type = New System.Windows.Forms.ComboBox()
        Me.plr4_type = New System.Windows.Forms.ComboBox()
        Me.cmb_maps = New System.Windows.Forms.ListBox()
        Me.cmb_diff = New System.Windows.Forms.ListBox()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.panel_start = New System.Windows.Forms.Panel()
        Me.ComboBox13 = New System.Windows.Forms.ComboBox()
        Me.ComboBox14 = New System.Windows.Forms.ComboBox()
        Me.ComboBox15 = New System.Windows.Forms.ComboBox()
        Me.ComboBox16 = New System.Windows.Forms.ComboBox()
        Me.ComboBox17 = New System.Windows.Forms.ComboBox()
        Me.ComboBox18 = New System.Windows.Forms.ComboBox()
        Me.panel_carre_color = New System.Windows.Forms.Panel()
        Me.panel_square_race = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.btn_upload = New System.Windows.Forms.Button()
        Me.btn_playreplay = New System.Windows.Forms.Button()
        Me.txt_welcome = New System.Windows.Forms.LinkLabel()
        Me.btn_download = New System.Windows.Forms.Button()
        Me.img_nonblizz_ico = New System.Windows.Forms.PictureBox()
        Me.PicView = New System.Windows.Forms.PictureBox()
        CType(Me.img_blizzard_ico, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.stars.SuspendLayout()
        CType(Me.img_star_50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_star_40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_star_30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_star_20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_star_10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel_color.SuspendLayout()
        Me.panel_race.SuspendLayout()
        Me.panel_type.SuspendLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel_start.SuspendLayout()
        Me.panel_carre_color.SuspendLayout()
        Me.panel_square_race.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img_nonblizz_ico, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'img_blizzard_ico
        '
        Me.img_blizzard_ico.BackColor = System.Drawing.Color.Transparent
        Me.img_blizzard_ico.Image = My.Resources.Resources.blizz
        Me.img_blizzard_ico.Location = New System.Drawing.Point(268, 135)
        Me.img_blizzard_ico.Name = "img_blizzard_ico"
        Me.img_blizzard_ico.Size = New System.Drawing.Size(22, 22)
        Me.img_blizzard_ico.TabIndex = 75
        Me.img_blizzard_ico.TabStop = False
        Me.img_blizzard_ico.Visible = False
        '
        'txtbox_quickdesc
        '
        Me.txtbox_quickdesc.AutoSize = True
        Me.txtbox_quickdesc.BackColor = System.Drawing.Color.Transparent
        Me.txtbox_quickdesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtbox_quickdesc.ForeColor = System.Drawing.Color.White
        Me.txtbox_quickdesc.Location = New System.Drawing.Point(281, 175)
        Me.txtbox_quickdesc.Name = "txtbox_quickdesc"
        Me.txtbox_quickdesc.Size = New System.Drawing.Size(0, 15)
        Me.txtbox_quickdesc.TabIndex = 74
        '
        'txtbox_authorsname
        '
        Me.txtbox_authorsname.AutoSize = True
        Me.txtbox_authorsname.BackColor = System.Drawing.Color.Transparent
        Me.txtbox_authorsname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtbox_authorsname.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.txtbox_authorsname.Location = New System.Drawing.Point(290, 137)
        Me.txtbox_authorsname.Name = "txtbox_authorsname"
        Me.txtbox_authorsname.Size = New System.Drawing.Size(0, 16)
        Me.txtbox_authorsname.TabIndex = 73
        Me.txtbox_authorsname.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtbox_mapname
        '
        Me.txtbox_mapname.AutoSize = True
        Me.txtbox_mapname.BackColor = System.Drawing.Color.Transparent
        Me.txtbox_mapname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtbox_mapname.ForeColor = System.Drawing.Color.White
        Me.txtbox_mapname.Location = New System.Drawing.Point(278, 159)
        Me.txtbox_mapname.Name = "txtbox_mapname"
        Me.txtbox_mapname.Size = New System.Drawing.Size(0, 16)
        Me.txtbox_mapname.TabIndex = 72
        '
        'label_mapdesc
        '
        Me.label_mapdesc.AutoSize = True
        Me.label_mapdesc.BackColor = System.Drawing.Color.Transparent
        Me.label_mapdesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_mapdesc.ForeColor = System.Drawing.Color.DodgerBlue
        Me.label_mapdesc.Location = New System.Drawing.Point(286, 193)
        Me.label_mapdesc.MaximumSize = New System.Drawing.Size(560, 130)
        Me.label_mapdesc.Name = "label_mapdesc"
        Me.label_mapdesc.Size = New System.Drawing.Size(0, 15)
        Me.label_mapdesc.TabIndex = 70
        '
        'progressbar_pop
        '
        Me.progressbar_pop.Location = New System.Drawing.Point(75, 106)
        Me.progressbar_pop.Maximum = 50
        Me.progressbar_pop.Name = "progressbar_pop"
        Me.progressbar_pop.Size = New System.Drawing.Size(144, 15)
        Me.progressbar_pop.TabIndex = 78
        Me.progressbar_pop.Visible = False
        '
        'stars
        '
        Me.stars.BackColor = System.Drawing.Color.Transparent
        Me.stars.Controls.Add(Me.img_star_50)
        Me.stars.Controls.Add(Me.img_star_40)
        Me.stars.Controls.Add(Me.img_star_30)
        Me.stars.Controls.Add(Me.img_star_20)
        Me.stars.Controls.Add(Me.img_star_10)
        Me.stars.Location = New System.Drawing.Point(462, 110)
        Me.stars.Name = "stars"
        Me.stars.Size = New System.Drawing.Size(68, 14)
        Me.stars.TabIndex = 77
        Me.stars.Visible = False
        '
        'img_star_50
        '
        Me.img_star_50.BackColor = System.Drawing.Color.Transparent
        Me.img_star_50.Image = My.Resources.Resources.star_unselected
        Me.img_star_50.Location = New System.Drawing.Point(51, 0)
        Me.img_star_50.Name = "img_star_50"
        Me.img_star_50.Size = New System.Drawing.Size(14, 14)
        Me.img_star_50.TabIndex = 71
        Me.img_star_50.TabStop = False
        '
        'img_star_40
        '
        Me.img_star_40.BackColor = System.Drawing.Color.Transparent
        Me.img_star_40.Image = My.Resources.Resources.star_unselected
        Me.img_star_40.Location = New System.Drawing.Point(38, 0)
        Me.img_star_40.Name = "img_star_40"
        Me.img_star_40.Size = New System.Drawing.Size(14, 14)
        Me.img_star_40.TabIndex = 70
        Me.img_star_40.TabStop = False
        '
        'img_star_30
        '
        Me.img_star_30.BackColor = System.Drawing.Color.Transparent
        Me.img_star_30.Image = My.Resources.Resources.star_unselected
        Me.img_star_30.Location = New System.Drawing.Point(26, 0)
        Me.img_star_30.Name = "img_star_30"
        Me.img_star_30.Size = New System.Drawing.Size(14, 14)
        Me.img_star_30.TabIndex = 69
        Me.img_star_30.TabStop = False
        '
        'img_star_20
        '
        Me.img_star_20.BackColor = System.Drawing.Color.Transparent
        Me.img_star_20.Image = My.Resources.Resources.star_unselected
        Me.img_star_20.Location = New System.Drawing.Point(13, 0)
        Me.img_star_20.Name = "img_star_20"
        Me.img_star_20.Size = New System.Drawing.Size(14, 14)
        Me.img_star_20.TabIndex = 68
        Me.img_star_20.TabStop = False
        '
        'img_star_10
        '
        Me.img_star_10.BackColor = System.Drawing.Color.Transparent
        Me.img_star_10.Image = My.Resources.Resources.star_unselected
        Me.img_star_10.Location = New System.Drawing.Point(0, 0)
        Me.img_star_10.Name = "img_star_10"
        Me.img_star_10.Size = New System.Drawing.Size(14, 14)
        Me.img_star_10.TabIndex = 67
        Me.img_star_10.TabStop = False
        '
        'chk_internet
        '
        Me.chk_internet.AutoSize = True
        Me.chk_internet.BackColor = System.Drawing.Color.Transparent
        Me.chk_internet.Location = New System.Drawing.Point(214, 578)
        Me.chk_internet.Name = "chk_internet"
        Me.chk_internet.Size = New System.Drawing.Size(15, 14)
        Me.chk_internet.TabIndex = 84
        Me.chk_internet.UseVisualStyleBackColor = False
        '
        'btn_Play
        '
        Me.btn_Play.AllowDrop = True
        Me.btn_Play.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btn_Play.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btn_Play.BackgroundImage = CType(resources.GetObject("btn_Play.BackgroundImage"), System.Drawing.Image)
        Me.btn_Play.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_Play.Enabled = False
        Me.btn_Play.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.btn_Play.FlatAppearance.BorderSize = 0
        Me.btn_Play.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_Play.ForeColor = System.Drawing.Color.Black
        Me.btn_Play.Location = New System.Drawing.Point(596, 15)
        Me.btn_Play.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_Play.Name = "btn_Play"
        Me.btn_Play.Size = New System.Drawing.Size(313, 52)
        Me.btn_Play.TabIndex = 81
        Me.btn_Play.Text = "Play"
        Me.btn_Play.UseVisualStyleBackColor = False
        '
        'label_release
        '
        Me.label_release.AutoSize = True
        Me.label_release.BackColor = System.Drawing.Color.Transparent
        Me.label_release.ForeColor = System.Drawing.SystemColors.ActiveBorder
        Me.label_release.Location = New System.Drawing.Point(12, 704)
        Me.label_release.Name = "label_release"
        Me.label_release.Size = New System.Drawing.Size(165, 13)
        Me.label_release.TabIndex = 79
        Me.label_release.Text = "Starcraft II Beta Launcher - v0.22" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.label_release.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btn_restore
        '
        Me.btn_restore.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btn_restore.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btn_restore.BackgroundImage = My.Resources.Resources.button
        Me.btn_restore.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_restore.Enabled = False
        Me.btn_restore.FlatAppearance.BorderSize = 0
        Me.btn_restore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_restore.ForeColor = System.Drawing.Color.Black
        Me.btn_restore.Location = New System.Drawing.Point(46, 606)
        Me.btn_restore.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_restore.Name = "btn_restore"
        Me.btn_restore.Size = New System.Drawing.Size(197, 40)
        Me.btn_restore.TabIndex = 80
        Me.btn_restore.Text = "Restore / Logout"
        Me.btn_restore.UseVisualStyleBackColor = False
        '
        'cmb_version
        '
        Me.cmb_version.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_version.FormattingEnabled = True
        Me.cmb_version.Location = New System.Drawing.Point(63, 296)
        Me.cmb_version.Name = "cmb_version"
        Me.cmb_version.Size = New System.Drawing.Size(166, 21)
        Me.cmb_version.TabIndex = 101
        '
        'cmb_force
        '
        Me.cmb_force.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_force.FormattingEnabled = True
        Me.cmb_force.Items.AddRange(New Object() {"deDE", "enUS", "esES", "frFR", "itIT", "koKR", "plPL", "ptBR", "ruRU", "zhCN", "zhTW"})
        Me.cmb_force.Location = New System.Drawing.Point(63, 321)
        Me.cmb_force.Name = "cmb_force"
        Me.cmb_force.Size = New System.Drawing.Size(166, 21)
        Me.cmb_force.TabIndex = 92
        '
        'chk_texture
        '
        Me.chk_texture.AutoSize = True
        Me.chk_texture.BackColor = System.Drawing.Color.Transparent
        Me.chk_texture.Location = New System.Drawing.Point(214, 358)
        Me.chk_texture.Name = "chk_texture"
        Me.chk_texture.Size = New System.Drawing.Size(15, 14)
        Me.chk_texture.TabIndex = 91
        Me.chk_texture.UseVisualStyleBackColor = False
        '
        'chk_window
        '
        Me.chk_window.AutoSize = True
        Me.chk_window.BackColor = System.Drawing.Color.Transparent
        Me.chk_window.Location = New System.Drawing.Point(214, 469)
        Me.chk_window.Name = "chk_window"
        Me.chk_window.Size = New System.Drawing.Size(15, 14)
        Me.chk_window.TabIndex = 90
        Me.chk_window.UseVisualStyleBackColor = False
        '
        'chk_alttab
        '
        Me.chk_alttab.AutoSize = True
        Me.chk_alttab.BackColor = System.Drawing.Color.Transparent
        Me.chk_alttab.Location = New System.Drawing.Point(214, 542)
        Me.chk_alttab.Name = "chk_alttab"
        Me.chk_alttab.Size = New System.Drawing.Size(15, 14)
        Me.chk_alttab.TabIndex = 89
        Me.chk_alttab.UseVisualStyleBackColor = False
        '
        'chk_confine
        '
        Me.chk_confine.AutoSize = True
        Me.chk_confine.BackColor = System.Drawing.Color.Transparent
        Me.chk_confine.Location = New System.Drawing.Point(214, 505)
        Me.chk_confine.Name = "chk_confine"
        Me.chk_confine.Size = New System.Drawing.Size(15, 14)
        Me.chk_confine.TabIndex = 88
        Me.chk_confine.UseVisualStyleBackColor = False
        '
        'chk_fps
        '
        Me.chk_fps.AutoSize = True
        Me.chk_fps.BackColor = System.Drawing.Color.Transparent
        Me.chk_fps.Location = New System.Drawing.Point(214, 395)
        Me.chk_fps.Name = "chk_fps"
        Me.chk_fps.Size = New System.Drawing.Size(15, 14)
        Me.chk_fps.TabIndex = 87
        Me.chk_fps.UseVisualStyleBackColor = False
        '
        'chk_debug
        '
        Me.chk_debug.AutoSize = True
        Me.chk_debug.BackColor = System.Drawing.Color.Transparent
        Me.chk_debug.Location = New System.Drawing.Point(214, 431)
        Me.chk_debug.Name = "chk_debug"
        Me.chk_debug.Size = New System.Drawing.Size(15, 14)
        Me.chk_debug.TabIndex = 86
        Me.chk_debug.UseVisualStyleBackColor = False
        '
        'btn_selectai
        '
        Me.btn_selectai.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btn_selectai.FlatAppearance.BorderSize = 0
        Me.btn_selectai.ForeColor = System.Drawing.Color.Black
        Me.btn_selectai.Location = New System.Drawing.Point(701, 662)
        Me.btn_selectai.Name = "btn_selectai"
        Me.btn_selectai.Size = New System.Drawing.Size(166, 22)
        Me.btn_selectai.TabIndex = 107
        Me.btn_selectai.Text = "Change difficulty folder"
        Me.btn_selectai.UseVisualStyleBackColor = False
        '
        'btn_selectmaps
        '
        Me.btn_selectmaps.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btn_selectmaps.BackgroundImage = My.Resources.Resources.button
        Me.btn_selectmaps.FlatAppearance.BorderSize = 0
        Me.btn_selectmaps.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_selectmaps.ForeColor = System.Drawing.Color.Black
        Me.btn_selectmaps.Location = New System.Drawing.Point(269, 662)
        Me.btn_selectmaps.Name = "btn_selectmaps"
        Me.btn_selectmaps.Size = New System.Drawing.Size(422, 22)
        Me.btn_selectmaps.TabIndex = 106
        Me.btn_selectmaps.Text = "Change maps folder"
        Me.btn_selectmaps.UseVisualStyleBackColor = False
        '
        'panel_color
        '
        Me.panel_color.BackColor = System.Drawing.Color.Transparent
        Me.panel_color.Controls.Add(Me.ComboBox11)
        Me.panel_color.Controls.Add(Me.ComboBox10)
        Me.panel_color.Controls.Add(Me.ComboBox8)
        Me.panel_color.Controls.Add(Me.ComboBox9)
        Me.panel_color.Controls.Add(Me.ComboBox7)
        Me.panel_color.Controls.Add(Me.ComboBox12)
        Me.panel_color.Location = New System.Drawing.Point(701, 332)
        Me.panel_color.Name = "panel_color"
        Me.panel_color.Size = New System.Drawing.Size(105, 172)
        Me.panel_color.TabIndex = 114
        '
        'ComboBox11
        '
        Me.ComboBox11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox11.Enabled = False
        Me.ComboBox11.FormattingEnabled = True
        Me.ComboBox11.Items.AddRange(New Object() {"Random", "White", "Red", "Blue", "LightBlue", "Purple", "Yellow", "Orange", "Green", "Pink", "DarkBlue", "Gray", "DarkGreen", "Brown", "LightGreen", "Black", "LightPurple"})
        Me.ComboBox11.Location = New System.Drawing.Point(0, 3)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(100, 21)
        Me.ComboBox11.TabIndex = 76
        '
        'ComboBox10
        '
        Me.ComboBox10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox10.Enabled = False
        Me.ComboBox10.FormattingEnabled = True
        Me.ComboBox10.Items.AddRange(New Object() {"Random", "White", "Red", "Blue", "LightBlue", "Purple", "Yellow", "Orange", "Green", "Pink", "DarkBlue", "Gray", "DarkGreen", "Brown", "LightGreen", "Black", "LightPurple"})
        Me.ComboBox10.Location = New System.Drawing.Point(0, 29)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(100, 21)
        Me.ComboBox10.TabIndex = 75
        '
        'ComboBox9
        '
        Me.ComboBox9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox9.Enabled = False
        Me.ComboBox9.FormattingEnabled = True
        Me.ComboBox9.Items.AddRange(New Object() {"Random", "White", "Red", "Blue", "LightBlue", "Purple", "Yellow", "Orange", "Green", "Pink", "DarkBlue", "Gray", "DarkGreen", "Brown", "LightGreen", "Black", "LightPurple"})
        Me.ComboBox9.Location = New System.Drawing.Point(0, 84)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(100, 21)
        Me.ComboBox9.TabIndex = 74
        '
        'ComboBox8
        '
        Me.ComboBox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox8.Enabled = False
        Me.ComboBox8.FormattingEnabled = True
        Me.ComboBox8.Items.AddRange(New Object() {"Random", "White", "Red", "Blue", "LightBlue", "Purple", "Yellow", "Orange", "Green", "Pink", "DarkBlue", "Gray", "DarkGreen", "Brown", "LightGreen", "Black", "LightPurple"})
        Me.ComboBox8.Location = New System.Drawing.Point(0, 56)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(100, 21)
        Me.ComboBox8.TabIndex = 73
        '
        'ComboBox7
        '
        Me.ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox7.Enabled = False
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Items.AddRange(New Object() {"Random", "White", "Red", "Blue", "LightBlue", "Purple", "Yellow", "Orange", "Green", "Pink", "DarkBlue", "Gray", "DarkGreen", "Brown", "LightGreen", "Black", "LightPurple"})
        Me.ComboBox7.Location = New System.Drawing.Point(0, 110)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(100, 21)
        Me.ComboBox7.TabIndex = 72
        '
        'ComboBox12
        '
        Me.ComboBox12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox12.Enabled = False
        Me.ComboBox12.FormattingEnabled = True
        Me.ComboBox12.Items.AddRange(New Object() {"Random", "White", "Red", "Blue", "LightBlue", "Purple", "Yellow", "Orange", "Green", "Pink", "DarkBlue", "Gray", "DarkGreen", "Brown", "LightGreen", "Black", "LightPurple"})
        Me.ComboBox12.Location = New System.Drawing.Point(0, 137)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(100, 21)
        Me.ComboBox12.TabIndex = 71
        '
        'panel_race
        '
        Me.panel_race.BackColor = System.Drawing.Color.Transparent
        Me.panel_race.Controls.Add(Me.ComboBox6)
        Me.panel_race.Controls.Add(Me.ComboBox5)
        Me.panel_race.Controls.Add(Me.ComboBox4)
        Me.panel_race.Controls.Add(Me.ComboBox3)
        Me.panel_race.Controls.Add(Me.ComboBox2)
        Me.panel_race.Controls.Add(Me.ComboBox1)
        Me.panel_race.Location = New System.Drawing.Point(448, 332)
        Me.panel_race.Name = "panel_race"
        Me.panel_race.Size = New System.Drawing.Size(104, 172)
        Me.panel_race.TabIndex = 113
        '
        'ComboBox6
        '
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox6.Enabled = False
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Items.AddRange(New Object() {"Random", "Terran", "Protoss", "Zerg"})
        Me.ComboBox6.Location = New System.Drawing.Point(0, 3)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(100, 21)
        Me.ComboBox6.TabIndex = 82
        '
        'ComboBox5
        '
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.Enabled = False
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Items.AddRange(New Object() {"Random", "Terran", "Protoss", "Zerg"})
        Me.ComboBox5.Location = New System.Drawing.Point(0, 30)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(100, 21)
        Me.ComboBox5.TabIndex = 81
        '
        'ComboBox4
        '
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.Enabled = False
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Items.AddRange(New Object() {"Random", "Terran", "Protoss", "Zerg"})
        Me.ComboBox4.Location = New System.Drawing.Point(0, 57)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(100, 21)
        Me.ComboBox4.TabIndex = 80
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.Enabled = False
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {"Random", "Terran", "Protoss", "Zerg"})
        Me.ComboBox3.Location = New System.Drawing.Point(0, 84)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(100, 21)
        Me.ComboBox3.TabIndex = 79
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Enabled = False
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"Random", "Terran", "Protoss", "Zerg"})
        Me.ComboBox2.Location = New System.Drawing.Point(0, 110)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(100, 21)
        Me.ComboBox2.TabIndex = 78
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Enabled = False
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"Random", "Terran", "Protoss", "Zerg"})
        Me.ComboBox1.Location = New System.Drawing.Point(0, 137)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(100, 21)
        Me.ComboBox1.TabIndex = 71
        '
        'panel_type
        '
        Me.panel_type.BackColor = System.Drawing.Color.Transparent
        Me.panel_type.Controls.Add(Me.plr1_type)
        Me.panel_type.Controls.Add(Me.plr2_type)
        Me.panel_type.Controls.Add(Me.plr6_type)
        Me.panel_type.Controls.Add(Me.plr3_type)
        Me.panel_type.Controls.Add(Me.plr5_type)
        Me.panel_type.Controls.Add(Me.plr4_type)
        Me.panel_type.Location = New System.Drawing.Point(303, 332)
        Me.panel_type.Name = "panel_type"
        Me.panel_type.Size = New System.Drawing.Size(106, 172)
        Me.panel_type.TabIndex = 112
        '
        'plr1_type
        '
        Me.plr1_type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.plr1_type.Enabled = False
        Me.plr1_type.FormattingEnabled = True
        Me.plr1_type.Items.AddRange(New Object() {"None", "Player", "Computer", "Neutral", "Hostile", "Referee", "Spectator"})
        Me.plr1_type.Location = New System.Drawing.Point(2, 2)
        Me.plr1_type.Name = "plr1_type"
        Me.plr1_type.Size = New System.Drawing.Size(100, 21)
        Me.plr1_type.TabIndex = 71
        '
        'plr2_type
        '
        Me.plr2_type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.plr2_type.Enabled = False
        Me.plr2_type.FormattingEnabled = True
        Me.plr2_type.Items.AddRange(New Object() {"None", "Computer", "Neutral", "Hostile", "Referee", "Spectator"})
        Me.plr2_type.Location = New System.Drawing.Point(2, 29)
        Me.plr2_type.Name = "plr2_type"
        Me.plr2_type.Size = New System.Drawing.Size(100, 21)
        Me.plr2_type.TabIndex = 72
        '
        'plr6_type
        '
        Me.plr6_type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.plr6_type.Enabled = False
        Me.plr6_type.FormattingEnabled = True
        Me.plr6_type.Items.AddRange(New Object() {"None", "Computer", "Neutral", "Hostile", "Referee", "Spectator"})
        Me.plr6_type.Location = New System.Drawing.Point(2, 56)
        Me.plr6_type.Name = "plr6_type"
        Me.plr6_type.Size = New System.Drawing.Size(100, 21)
        Me.plr6_type.TabIndex = 76
        '
        'plr3_type
        '
        Me.plr3_type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.plr3_type.Enabled = False
        Me.plr3_type.FormattingEnabled = True
        Me.plr3_type.Items.AddRange(New Object() {"None", "Computer", "Neutral", "Hostile", "Referee", "Spectator"})
        Me.plr3_type.Location = New System.Drawing.Point(3, 83)
        Me.plr3_type.Name = "plr3_type"
        Me.plr3_type.Size = New System.Drawing.Size(100, 21)
        Me.plr3_type.TabIndex = 73
        '
        'plr5_type
        '
        Me.plr5_type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.plr5_type.Enabled = False
        Me.plr5_type.FormattingEnabled = True
        Me.plr5_type.Items.AddRange(New Object() {"None", "Computer", "Neutral", "Hostile", "Referee", "Spectator"})
        Me.plr5_type.Location = New System.Drawing.Point(3, 110)
        Me.plr5_type.Name = "plr5_type"
        Me.plr5_type.Size = New System.Drawing.Size(100, 21)
        Me.plr5_type.TabIndex = 75
        '
        'plr4_type
        '
        Me.plr4_type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.plr4_type.Enabled = False
        Me.plr4_type.FormattingEnabled = True
        Me.plr4_type.Items.AddRange(New Object() {"None", "Computer", "Neutral", "Hostile", "Referee", "Spectator"})
        Me.plr4_type.Location = New System.Drawing.Point(3, 137)
        Me.plr4_type.Name = "plr4_type"
        Me.plr4_type.Size = New System.Drawing.Size(100, 21)
        Me.plr4_type.TabIndex = 74
        '
        'cmb_maps
        '
        Me.cmb_maps.BackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(31, Byte), Integer))
        Me.cmb_maps.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.cmb_maps.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_maps.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmb_maps.Location = New System.Drawing.Point(269, 543)
        Me.cmb_maps.Margin = New System.Windows.Forms.Padding(0)
        Me.cmb_maps.Name = "cmb_maps"
        Me.cmb_maps.Size = New System.Drawing.Size(422, 117)
        Me.cmb_maps.TabIndex = 115
        '
        'cmb_diff
        '
        Me.cmb_diff.BackColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(31, Byte), Integer))
        Me.cmb_diff.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.cmb_diff.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_diff.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmb_diff.Location = New System.Drawing.Point(701, 543)
        Me.cmb_diff.Margin = New System.Windows.Forms.Padding(0)
        Me.cmb_diff.Name = "cmb_diff"
        Me.cmb_diff.Size = New System.Drawing.Size(166, 117)
        Me.cmb_diff.TabIndex = 116
        '
        'PictureBox11
        '
        Me.PictureBox11.BackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(33, Byte), Integer))
        Me.PictureBox11.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(21, 21)
        Me.PictureBox11.TabIndex = 77
        Me.PictureBox11.TabStop = False
        '
        'PictureBox10
        '
        Me.PictureBox10.BackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(33, Byte), Integer))
        Me.PictureBox10.Location = New System.Drawing.Point(3, 29)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(21, 21)
        Me.PictureBox10.TabIndex = 117
        Me.PictureBox10.TabStop = False
        '
        'PictureBox9
        '
        Me.PictureBox9.BackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(33, Byte), Integer))
        Me.PictureBox9.Location = New System.Drawing.Point(3, 57)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(21, 21)
        Me.PictureBox9.TabIndex = 118
        Me.PictureBox9.TabStop = False
        '
        'PictureBox8
        '
        Me.PictureBox8.BackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(33, Byte), Integer))
        Me.PictureBox8.Location = New System.Drawing.Point(3, 137)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(21, 21)
        Me.PictureBox8.TabIndex = 119
        Me.PictureBox8.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.BackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(33, Byte), Integer))
        Me.PictureBox7.Location = New System.Drawing.Point(3, 110)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(21, 21)
        Me.PictureBox7.TabIndex = 120
        Me.PictureBox7.TabStop = False
        '
        'PictureBox12
        '
        Me.PictureBox12.BackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(33, Byte), Integer))
        Me.PictureBox12.Location = New System.Drawing.Point(3, 84)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(21, 21)
        Me.PictureBox12.TabIndex = 121
        Me.PictureBox12.TabStop = False
        '
        'panel_start
        '
        Me.panel_start.BackColor = System.Drawing.Color.Transparent
        Me.panel_start.Controls.Add(Me.ComboBox13)
        Me.panel_start.Controls.Add(Me.ComboBox14)
        Me.panel_start.Controls.Add(Me.ComboBox15)
        Me.panel_start.Controls.Add(Me.ComboBox16)
        Me.panel_start.Controls.Add(Me.ComboBox17)
        Me.panel_start.Controls.Add(Me.ComboBox18)
        Me.panel_start.Location = New System.Drawing.Point(558, 332)
        Me.panel_start.Name = "panel_start"
        Me.panel_start.Size = New System.Drawing.Size(104, 172)
        Me.panel_start.TabIndex = 114
        '
        'ComboBox13
        '
        Me.ComboBox13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox13.Enabled = False
        Me.ComboBox13.FormattingEnabled = True
        Me.ComboBox13.Items.AddRange(New Object() {"Random"})
        Me.ComboBox13.Location = New System.Drawing.Point(0, 3)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.Size = New System.Drawing.Size(100, 21)
        Me.ComboBox13.TabIndex = 82
        '
        'ComboBox14
        '
        Me.ComboBox14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox14.Enabled = False
        Me.ComboBox14.FormattingEnabled = True
        Me.ComboBox14.Items.AddRange(New Object() {"Random"})
        Me.ComboBox14.Location = New System.Drawing.Point(0, 30)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.Size = New System.Drawing.Size(100, 21)
        Me.ComboBox14.TabIndex = 81
        '
        'ComboBox15
        '
        Me.ComboBox15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox15.Enabled = False
        Me.ComboBox15.FormattingEnabled = True
        Me.ComboBox15.Items.AddRange(New Object() {"Random"})
        Me.ComboBox15.Location = New System.Drawing.Point(0, 57)
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.Size = New System.Drawing.Size(100, 21)
        Me.ComboBox15.TabIndex = 80
        '
        'ComboBox16
        '
        Me.ComboBox16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox16.Enabled = False
        Me.ComboBox16.FormattingEnabled = True
        Me.ComboBox16.Items.AddRange(New Object() {"Random"})
        Me.ComboBox16.Location = New System.Drawing.Point(0, 84)
        Me.ComboBox16.Name = "ComboBox16"
        Me.ComboBox16.Size = New System.Drawing.Size(100, 21)
        Me.ComboBox16.TabIndex = 79
        '
        'ComboBox17
        '
        Me.ComboBox17.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox17.Enabled = False
        Me.ComboBox17.FormattingEnabled = True
        Me.ComboBox17.Items.AddRange(New Object() {"Random"})
        Me.ComboBox17.Location = New System.Drawing.Point(0, 110)
        Me.ComboBox17.Name = "ComboBox17"
        Me.ComboBox17.Size = New System.Drawing.Size(100, 21)
        Me.ComboBox17.TabIndex = 78
        '
        'ComboBox18
        '
        Me.ComboBox18.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox18.Enabled = False
        Me.ComboBox18.FormattingEnabled = True
        Me.ComboBox18.Items.AddRange(New Object() {"Random"})
        Me.ComboBox18.Location = New System.Drawing.Point(0, 137)
        Me.ComboBox18.Name = "ComboBox18"
        Me.ComboBox18.Size = New System.Drawing.Size(100, 21)
        Me.ComboBox18.TabIndex = 71
        '
        'panel_carre_color
        '
        Me.panel_carre_color.BackColor = System.Drawing.Color.Transparent
        Me.panel_carre_color.Controls.Add(Me.PictureBox11)
        Me.panel_carre_color.Controls.Add(Me.PictureBox10)
        Me.panel_carre_color.Controls.Add(Me.PictureBox9)
        Me.panel_carre_color.Controls.Add(Me.PictureBox12)
        Me.panel_carre_color.Controls.Add(Me.PictureBox7)
        Me.panel_carre_color.Controls.Add(Me.PictureBox8)
        Me.panel_carre_color.Location = New System.Drawing.Point(667, 332)
        Me.panel_carre_color.Name = "panel_carre_color"
        Me.panel_carre_color.Size = New System.Drawing.Size(28, 173)
        Me.panel_carre_color.TabIndex = 122
        '
        'panel_square_race
        '
        Me.panel_square_race.BackColor = System.Drawing.Color.Transparent
        Me.panel_square_race.Controls.Add(Me.PictureBox1)
        Me.panel_square_race.Controls.Add(Me.PictureBox2)
        Me.panel_square_race.Controls.Add(Me.PictureBox3)
        Me.panel_square_race.Controls.Add(Me.PictureBox4)
        Me.panel_square_race.Controls.Add(Me.PictureBox5)
        Me.panel_square_race.Controls.Add(Me.PictureBox6)
        Me.panel_square_race.Location = New System.Drawing.Point(414, 332)
        Me.panel_square_race.Name = "panel_square_race"
        Me.panel_square_race.Size = New System.Drawing.Size(28, 173)
        Me.panel_square_race.TabIndex = 123
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(33, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(3, 137)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(21, 21)
        Me.PictureBox1.TabIndex = 77
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(33, Byte), Integer))
        Me.PictureBox2.Location = New System.Drawing.Point(3, 110)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(21, 21)
        Me.PictureBox2.TabIndex = 117
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(33, Byte), Integer))
        Me.PictureBox3.Location = New System.Drawing.Point(3, 83)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(21, 21)
        Me.PictureBox3.TabIndex = 121
        Me.PictureBox3.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(33, Byte), Integer))
        Me.PictureBox4.Location = New System.Drawing.Point(3, 57)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(21, 21)
        Me.PictureBox4.TabIndex = 118
        Me.PictureBox4.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(33, Byte), Integer))
        Me.PictureBox5.Location = New System.Drawing.Point(3, 30)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(21, 21)
        Me.PictureBox5.TabIndex = 120
        Me.PictureBox5.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(33, Byte), Integer))
        Me.PictureBox6.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(21, 21)
        Me.PictureBox6.TabIndex = 119
        Me.PictureBox6.TabStop = False
        '
        'btn_upload
        '
        Me.btn_upload.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btn_upload.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btn_upload.BackgroundImage = My.Resources.Resources.button
        Me.btn_upload.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_upload.Enabled = False
        Me.btn_upload.FlatAppearance.BorderSize = 0
        Me.btn_upload.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_upload.ForeColor = System.Drawing.Color.Black
        Me.btn_upload.Location = New System.Drawing.Point(46, 644)
        Me.btn_upload.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_upload.Name = "btn_upload"
        Me.btn_upload.Size = New System.Drawing.Size(197, 40)
        Me.btn_upload.TabIndex = 124
        Me.btn_upload.Text = "Upload Selected Map"
        Me.btn_upload.UseVisualStyleBackColor = False
        '
        'btn_playreplay
        '
        Me.btn_playreplay.AllowDrop = True
        Me.btn_playreplay.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btn_playreplay.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btn_playreplay.BackgroundImage = My.Resources.Resources.bigbuttonreplay
        Me.btn_playreplay.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_playreplay.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.btn_playreplay.FlatAppearance.BorderSize = 0
        Me.btn_playreplay.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_playreplay.ForeColor = System.Drawing.Color.Black
        Me.btn_playreplay.Location = New System.Drawing.Point(488, 15)
        Me.btn_playreplay.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_playreplay.Name = "btn_playreplay"
        Me.btn_playreplay.Size = New System.Drawing.Size(100, 52)
        Me.btn_playreplay.TabIndex = 125
        Me.btn_playreplay.Text = "Play Replay"
        Me.btn_playreplay.UseVisualStyleBackColor = False
        '
        'txt_welcome
        '
        Me.txt_welcome.AutoSize = True
        Me.txt_welcome.BackColor = System.Drawing.Color.Transparent
        Me.txt_welcome.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.txt_welcome.LinkColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txt_welcome.Location = New System.Drawing.Point(99, 88)
        Me.txt_welcome.Name = "txt_welcome"
        Me.txt_welcome.Size = New System.Drawing.Size(58, 13)
        Me.txt_welcome.TabIndex = 127
        Me.txt_welcome.TabStop = True
        Me.txt_welcome.Text = "Welcome, "
        '
        'btn_download
        '
        Me.btn_download.AllowDrop = True
        Me.btn_download.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btn_download.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btn_download.BackgroundImage = My.Resources.Resources.bigbutton
        Me.btn_download.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_download.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.btn_download.FlatAppearance.BorderSize = 0
        Me.btn_download.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_download.ForeColor = System.Drawing.Color.Black
        Me.btn_download.Location = New System.Drawing.Point(596, 15)
        Me.btn_download.Margin = New System.Windows.Forms.Padding(0)
        Me.btn_download.Name = "btn_download"
        Me.btn_download.Size = New System.Drawing.Size(313, 52)
        Me.btn_download.TabIndex = 129
        Me.btn_download.Text = "Download"
        Me.btn_download.UseVisualStyleBackColor = False
        Me.btn_download.Visible = False
        '
        'img_nonblizz_ico
        '
        Me.img_nonblizz_ico.BackColor = System.Drawing.Color.Transparent
        Me.img_nonblizz_ico.Image = My.Resources.Resources.nonblizz
        Me.img_nonblizz_ico.Location = New System.Drawing.Point(268, 135)
        Me.img_nonblizz_ico.Name = "img_nonblizz_ico"
        Me.img_nonblizz_ico.Size = New System.Drawing.Size(22, 22)
        Me.img_nonblizz_ico.TabIndex = 130
        Me.img_nonblizz_ico.TabStop = False
        Me.img_nonblizz_ico.Visible = False
        '
        'PicView
        '
        Me.PicView.BackColor = System.Drawing.Color.Black
        Me.PicView.Image = My.Resources.Resources.MAPS_missing
        Me.PicView.Location = New System.Drawing.Point(63, 115)
        Me.PicView.Name = "PicView"
        Me.PicView.Size = New System.Drawing.Size(167, 168)
        Me.PicView.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicView.TabIndex = 71
        Me.PicView.TabStop = False
        '
        'Main
        '
        Me.AcceptButton = Me.btn_Play
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(23, Byte), Integer))
        Me.BackgroundImage = My.Resources.Resources.Background
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CancelButton = Me.btn_restore
        Me.ClientSize = New System.Drawing.Size(918, 722)
        Me.Controls.Add(Me.img_nonblizz_ico)
        Me.Controls.Add(Me.btn_download)
        Me.Controls.Add(Me.txt_welcome)
        Me.Controls.Add(Me.btn_playreplay)
        Me.Controls.Add(Me.btn_upload)
        Me.Controls.Add(Me.btn_selectai)
        Me.Controls.Add(Me.btn_selectmaps)
        Me.Controls.Add(Me.panel_square_race)
        Me.Controls.Add(Me.panel_carre_color)
        Me.Controls.Add(Me.panel_start)
        Me.Controls.Add(Me.stars)
        Me.Controls.Add(Me.cmb_diff)
        Me.Controls.Add(Me.cmb_maps)
        Me.Controls.Add(Me.panel_color)
        Me.Controls.Add(Me.panel_race)
        Me.Controls.Add(Me.panel_type)
        Me.Controls.Add(Me.img_blizzard_ico)
        Me.Controls.Add(Me.txtbox_quickdesc)
        Me.Controls.Add(Me.progressbar_pop)
        Me.Controls.Add(Me.txtbox_authorsname)
        Me.Controls.Add(Me.txtbox_mapname)
        Me.Controls.Add(Me.label_mapdesc)
        Me.Controls.Add(Me.cmb_version)
        Me.Controls.Add(Me.PicView)
        Me.Controls.Add(Me.cmb_force)
        Me.Controls.Add(Me.chk_texture)
        Me.Controls.Add(Me.chk_window)
        Me.Controls.Add(Me.chk_alttab)
        Me.Controls.Add(Me.chk_confine)
        Me.Controls.Add(Me.chk_fps)
        Me.Controls.Add(Me.chk_debug)
        Me.Controls.Add(Me.chk_internet)
        Me.Controls.Add(Me.btn_Play)
        Me.Controls.Add(Me.label_release)
        Me.Controls.Add(Me.btn_restore)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Main"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Starcraft II - Beta Launcher"
        CType(Me.img_blizzard_ico, System.ComponentModel.ISupportInitialize).EndInit()
        Me.stars.ResumeLayout(False)
        CType(Me.img_star_50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_star_40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_star_30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_star_20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_star_10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel_color.ResumeLayout(False)
        Me.panel_race.ResumeLayout(False)
        Me.panel_type.ResumeLayout(False)
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel_start.ResumeLayout(False)
        Me.panel_carre_color.ResumeLayout(False)
        Me.panel_square_race.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img_nonblizz_ico, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents progressbar_pop As System.Windows.Forms.ProgressBar
    Friend WithEvents stars As System.Windows.Forms.Panel
    Friend WithEvents img_star_50 As System.Windows.Forms.PictureBox
    Friend WithEvents img_star_40 As System.Windows.Forms.PictureBox
    Friend WithEvents img_star_30 As System.Windows.Forms.PictureBox
    Friend WithEvents img_star_20 As System.Windows.Forms.PictureBox
    Friend WithEvents img_star_10 As System.Windows.Forms.PictureBox
    Friend WithEvents img_blizzard_ico As System.Windows.Forms.PictureBox
    Friend WithEvents txtbox_quickdesc As System.Windows.Forms.Label
    Friend WithEvents txtbox_authorsname As System.Windows.Forms.Label
    Friend WithEvents txtbox_mapname As System.Windows.Forms.Label
    Friend WithEvents label_mapdesc As System.Windows.Forms.Label
    Friend WithEvents chk_internet As System.Windows.Forms.CheckBox
    Friend WithEvents btn_Play As System.Windows.Forms.Button
    Friend WithEvents label_release As System.Windows.Forms.Label
    Friend WithEvents btn_restore As System.Windows.Forms.Button
    Friend WithEvents cmb_version As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_force As System.Windows.Forms.ComboBox
    Friend WithEvents chk_texture As System.Windows.Forms.CheckBox
    Friend WithEvents chk_window As System.Windows.Forms.CheckBox
    Friend WithEvents chk_alttab As System.Windows.Forms.CheckBox
    Friend WithEvents chk_confine As System.Windows.Forms.CheckBox
    Friend WithEvents chk_fps As System.Windows.Forms.CheckBox
    Friend WithEvents chk_debug As System.Windows.Forms.CheckBox
    Friend WithEvents btn_selectai As System.Windows.Forms.Button
    Friend WithEvents btn_selectmaps As System.Windows.Forms.Button
    Friend WithEvents panel_color As System.Windows.Forms.Panel
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox12 As System.Windows.Forms.ComboBox
    Friend WithEvents panel_race As System.Windows.Forms.Panel
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents panel_type As System.Windows.Forms.Panel
    Friend WithEvents plr1_type As System.Windows.Forms.ComboBox
    Friend WithEvents plr2_type As System.Windows.Forms.ComboBox
    Friend WithEvents plr6_type As System.Windows.Forms.ComboBox
    Friend WithEvents plr3_type As System.Windows.Forms.ComboBox
    Friend WithEvents plr5_type As System.Windows.Forms.ComboBox
    Friend WithEvents plr4_type As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_maps As System.Windows.Forms.ListBox
    Friend WithEvents cmb_diff As System.Windows.Forms.ListBox
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents panel_start As System.Windows.Forms.Panel
    Friend WithEvents ComboBox13 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox14 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox15 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox16 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox17 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox18 As System.Windows.Forms.ComboBox
    Friend WithEvents panel_carre_color As System.Windows.Forms.Panel
    Friend WithEvents panel_square_race As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents btn_upload As System.Windows.Forms.Button
    Friend WithEvents btn_playreplay As System.Windows.Forms.Button
    Friend WithEvents txt_welcome As System.Windows.Forms.LinkLabel
    Friend WithEvents btn_download As System.Windows.Forms.Button
    Friend WithEvents img_nonblizz_ico As System.Windows.Forms.PictureBox
    Friend WithEvents PicView As System.Windows.Forms.PictureBox

End Class
