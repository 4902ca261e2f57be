Partial Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Code généré par le Concepteur Windows Form "

    'La méthode substituée Dispose de la classe de base pour nettoyer la liste des composants.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents telnet As nsoftware.IPWorks.Telnet
    Friend WithEvents txt_ip As System.Windows.Forms.TextBox
    Friend WithEvents lbl_ip As System.Windows.Forms.Label
    Friend WithEvents status As System.Windows.Forms.StatusBar
    Friend WithEvents TrayIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents btn_ok As System.Windows.Forms.Button
    Friend WithEvents btn_annuler As System.Windows.Forms.Button
    Friend WithEvents lbl_site As System.Windows.Forms.Label
    Friend WithEvents lbl_user_root As System.Windows.Forms.Label
    Friend WithEvents lbl_pass_root As System.Windows.Forms.Label
    Friend WithEvents txt_user_root As System.Windows.Forms.TextBox
    Friend WithEvents txt_pass_root As System.Windows.Forms.TextBox
    Friend WithEvents txt_user_admin As System.Windows.Forms.TextBox
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents lbl_user_admin As System.Windows.Forms.Label
    Friend WithEvents txt_pass_admin As System.Windows.Forms.TextBox
    Friend WithEvents lbl_pass_admin As System.Windows.Forms.Label
    Friend WithEvents sp_connection As System.Windows.Forms.StatusBarPanel
    Friend WithEvents ctx_trayicon As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents ctx_trayicon_ouvrir As System.Windows.Forms.MenuItem
    Friend WithEvents ctx_trayicon_quitter As System.Windows.Forms.MenuItem
    Friend WithEvents ctx_trayicon_reboot As System.Windows.Forms.MenuItem
    Friend WithEvents ctx_trayicon_apropos As System.Windows.Forms.MenuItem
    Friend WithEvents ep_iplivebox As System.Windows.Forms.ErrorProvider
    Friend WithEvents menu_configurer As System.Windows.Forms.MenuItem
    Friend WithEvents ep_rootUser As System.Windows.Forms.ErrorProvider
    Friend WithEvents imgList As System.Windows.Forms.ImageList
    Friend WithEvents ep_rootPass As System.Windows.Forms.ErrorProvider
    Friend WithEvents ep_interval As System.Windows.Forms.ErrorProvider
    Friend WithEvents ep_adminUser As System.Windows.Forms.ErrorProvider
    Friend WithEvents ep_adminPass As System.Windows.Forms.ErrorProvider
    Friend WithEvents menu_aide As System.Windows.Forms.MenuItem
    Friend WithEvents menu_apropos As System.Windows.Forms.MenuItem
    Friend WithEvents MainMenu As System.Windows.Forms.MainMenu
    Friend WithEvents lbl_verif As System.Windows.Forms.Label
    Friend WithEvents lbl_reboot As System.Windows.Forms.Label
    Friend WithEvents lbl_nbrReboot As System.Windows.Forms.Label
    Friend WithEvents tc_livebox As System.Windows.Forms.TabControl
    Friend WithEvents tp_infos As System.Windows.Forms.TabPage
    Friend WithEvents tp_identifiant As System.Windows.Forms.TabPage
    Friend WithEvents tp_sites As System.Windows.Forms.TabPage
    Friend WithEvents tp_parametres As System.Windows.Forms.TabPage
    Friend WithEvents txt_site1 As System.Windows.Forms.TextBox
    Friend WithEvents txt_site3 As System.Windows.Forms.TextBox
    Friend WithEvents txt_site2 As System.Windows.Forms.TextBox
    Friend WithEvents nud_toping As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbl_toping As System.Windows.Forms.Label
    Friend WithEvents nud_totelnet As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbl_totelnet As System.Windows.Forms.Label
    Friend WithEvents tp_preferences As System.Windows.Forms.TabPage
    Friend WithEvents nud_interval As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbl_interval As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents menu_actions As System.Windows.Forms.MenuItem
    Friend WithEvents menu_demarrer As System.Windows.Forms.MenuItem
    Friend WithEvents menu_arreter As System.Windows.Forms.MenuItem
    Friend WithEvents menu_quitter As System.Windows.Forms.MenuItem
    Friend WithEvents ep_site1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents ep_site2 As System.Windows.Forms.ErrorProvider
    Friend WithEvents ep_site3 As System.Windows.Forms.ErrorProvider
    Friend WithEvents btn_configurer As System.Windows.Forms.Button
    Friend WithEvents menu_livebox As System.Windows.Forms.MenuItem
    Friend WithEvents menu_reboot As System.Windows.Forms.MenuItem
    Friend WithEvents ctx_livebox As System.Windows.Forms.MenuItem
    Friend WithEvents ctx_trayicon_configurer As System.Windows.Forms.MenuItem
    Friend WithEvents menu_trayicon_arreter As System.Windows.Forms.MenuItem
    Friend WithEvents menu_trayicon_demarrer As System.Windows.Forms.MenuItem
    Friend WithEvents nud_telnetechecs As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents menu_help As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents hp_lba As System.Windows.Forms.HelpProvider
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chk_popup_connexion_internet As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btn_appliquer As System.Windows.Forms.Button
    Friend WithEvents btn_identifiants_defaut As System.Windows.Forms.Button
    Friend WithEvents btn_sites_defaut As System.Windows.Forms.Button
    Friend WithEvents btn_preference_defaut As System.Windows.Forms.Button
    Friend WithEvents chk_sound_connexion_internet As System.Windows.Forms.CheckBox
    Friend WithEvents btn_parametres_defaut As System.Windows.Forms.Button
    Friend WithEvents btn_test As System.Windows.Forms.Button
    Friend WithEvents BlendPanel1 As VbPowerPack.BlendPanel
    Friend WithEvents lkl_nouvelle_version As System.Windows.Forms.LinkLabel

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.txt_user_root = New System.Windows.Forms.TextBox
        Me.txt_pass_root = New System.Windows.Forms.TextBox
        Me.lbl_user_root = New System.Windows.Forms.Label
        Me.lbl_pass_root = New System.Windows.Forms.Label
        Me.telnet = New nsoftware.IPWorks.Telnet(Me.components)
        Me.txt_ip = New System.Windows.Forms.TextBox
        Me.lbl_ip = New System.Windows.Forms.Label
        Me.status = New System.Windows.Forms.StatusBar
        Me.sp_connection = New System.Windows.Forms.StatusBarPanel
        Me.TrayIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ctx_trayicon = New System.Windows.Forms.ContextMenu
        Me.ctx_trayicon_ouvrir = New System.Windows.Forms.MenuItem
        Me.menu_trayicon_demarrer = New System.Windows.Forms.MenuItem
        Me.menu_trayicon_arreter = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.ctx_livebox = New System.Windows.Forms.MenuItem
        Me.ctx_trayicon_reboot = New System.Windows.Forms.MenuItem
        Me.ctx_trayicon_configurer = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.ctx_trayicon_apropos = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.ctx_trayicon_quitter = New System.Windows.Forms.MenuItem
        Me.btn_ok = New System.Windows.Forms.Button
        Me.btn_annuler = New System.Windows.Forms.Button
        Me.txt_site1 = New System.Windows.Forms.TextBox
        Me.lbl_site = New System.Windows.Forms.Label
        Me.txt_user_admin = New System.Windows.Forms.TextBox
        Me.lbl_user_admin = New System.Windows.Forms.Label
        Me.txt_pass_admin = New System.Windows.Forms.TextBox
        Me.lbl_pass_admin = New System.Windows.Forms.Label
        Me.ep_iplivebox = New System.Windows.Forms.ErrorProvider
        Me.ep_rootUser = New System.Windows.Forms.ErrorProvider
        Me.imgList = New System.Windows.Forms.ImageList(Me.components)
        Me.ep_rootPass = New System.Windows.Forms.ErrorProvider
        Me.ep_interval = New System.Windows.Forms.ErrorProvider
        Me.ep_adminUser = New System.Windows.Forms.ErrorProvider
        Me.ep_adminPass = New System.Windows.Forms.ErrorProvider
        Me.ep_site1 = New System.Windows.Forms.ErrorProvider
        Me.MainMenu = New System.Windows.Forms.MainMenu
        Me.menu_actions = New System.Windows.Forms.MenuItem
        Me.menu_demarrer = New System.Windows.Forms.MenuItem
        Me.menu_arreter = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.menu_quitter = New System.Windows.Forms.MenuItem
        Me.menu_livebox = New System.Windows.Forms.MenuItem
        Me.menu_reboot = New System.Windows.Forms.MenuItem
        Me.menu_configurer = New System.Windows.Forms.MenuItem
        Me.menu_aide = New System.Windows.Forms.MenuItem
        Me.menu_help = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.menu_apropos = New System.Windows.Forms.MenuItem
        Me.lbl_verif = New System.Windows.Forms.Label
        Me.lbl_reboot = New System.Windows.Forms.Label
        Me.lbl_nbrReboot = New System.Windows.Forms.Label
        Me.tc_livebox = New System.Windows.Forms.TabControl
        Me.tp_infos = New System.Windows.Forms.TabPage
        Me.lkl_nouvelle_version = New System.Windows.Forms.LinkLabel
        Me.tp_sites = New System.Windows.Forms.TabPage
        Me.btn_sites_defaut = New System.Windows.Forms.Button
        Me.txt_site3 = New System.Windows.Forms.TextBox
        Me.txt_site2 = New System.Windows.Forms.TextBox
        Me.tp_identifiant = New System.Windows.Forms.TabPage
        Me.btn_identifiants_defaut = New System.Windows.Forms.Button
        Me.tp_preferences = New System.Windows.Forms.TabPage
        Me.btn_test = New System.Windows.Forms.Button
        Me.btn_preference_defaut = New System.Windows.Forms.Button
        Me.chk_sound_connexion_internet = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.chk_popup_connexion_internet = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.nud_telnetechecs = New System.Windows.Forms.NumericUpDown
        Me.nud_interval = New System.Windows.Forms.NumericUpDown
        Me.lbl_interval = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.tp_parametres = New System.Windows.Forms.TabPage
        Me.btn_parametres_defaut = New System.Windows.Forms.Button
        Me.btn_configurer = New System.Windows.Forms.Button
        Me.lbl_totelnet = New System.Windows.Forms.Label
        Me.nud_totelnet = New System.Windows.Forms.NumericUpDown
        Me.lbl_toping = New System.Windows.Forms.Label
        Me.nud_toping = New System.Windows.Forms.NumericUpDown
        Me.ep_site2 = New System.Windows.Forms.ErrorProvider
        Me.ep_site3 = New System.Windows.Forms.ErrorProvider
        Me.hp_lba = New System.Windows.Forms.HelpProvider
        Me.btn_appliquer = New System.Windows.Forms.Button
        Me.BlendPanel1 = New VbPowerPack.BlendPanel
        CType(Me.sp_connection, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tc_livebox.SuspendLayout()
        Me.tp_infos.SuspendLayout()
        Me.tp_sites.SuspendLayout()
        Me.tp_identifiant.SuspendLayout()
        Me.tp_preferences.SuspendLayout()
        CType(Me.nud_telnetechecs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_interval, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tp_parametres.SuspendLayout()
        CType(Me.nud_totelnet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nud_toping, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txt_user_root
        '
        Me.txt_user_root.Location = New System.Drawing.Point(8, 32)
        Me.txt_user_root.Name = "txt_user_root"
        Me.txt_user_root.Size = New System.Drawing.Size(104, 20)
        Me.txt_user_root.TabIndex = 0
        Me.txt_user_root.Text = ""
        '
        'txt_pass_root
        '
        Me.txt_pass_root.Location = New System.Drawing.Point(8, 72)
        Me.txt_pass_root.Name = "txt_pass_root"
        Me.txt_pass_root.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txt_pass_root.Size = New System.Drawing.Size(104, 20)
        Me.txt_pass_root.TabIndex = 1
        Me.txt_pass_root.Text = ""
        '
        'lbl_user_root
        '
        Me.lbl_user_root.Location = New System.Drawing.Point(8, 16)
        Me.lbl_user_root.Name = "lbl_user_root"
        Me.lbl_user_root.Size = New System.Drawing.Size(88, 16)
        Me.lbl_user_root.TabIndex = 2
        Me.lbl_user_root.Text = "Utilisateur root"
        '
        'lbl_pass_root
        '
        Me.lbl_pass_root.Location = New System.Drawing.Point(8, 56)
        Me.lbl_pass_root.Name = "lbl_pass_root"
        Me.lbl_pass_root.Size = New System.Drawing.Size(96, 16)
        Me.lbl_pass_root.TabIndex = 3
        Me.lbl_pass_root.Text = "Mot de passe root"
        '
        'telnet
        '
        Me.telnet.About = ""
        Me.telnet.FirewallPort = 1080
        Me.telnet.FirewallType = nsoftware.IPWorks.TelnetFirewallTypes.ftNone
        '
        'txt_ip
        '
        Me.txt_ip.Location = New System.Drawing.Point(24, 24)
        Me.txt_ip.Name = "txt_ip"
        Me.txt_ip.Size = New System.Drawing.Size(136, 20)
        Me.txt_ip.TabIndex = 5
        Me.txt_ip.Text = ""
        '
        'lbl_ip
        '
        Me.lbl_ip.Location = New System.Drawing.Point(24, 8)
        Me.lbl_ip.Name = "lbl_ip"
        Me.lbl_ip.Size = New System.Drawing.Size(136, 16)
        Me.lbl_ip.TabIndex = 6
        Me.lbl_ip.Text = "Adresse IP de la LiveBox"
        '
        'status
        '
        Me.status.Location = New System.Drawing.Point(0, 315)
        Me.status.Name = "status"
        Me.status.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.sp_connection})
        Me.status.ShowPanels = True
        Me.status.Size = New System.Drawing.Size(378, 24)
        Me.status.SizingGrip = False
        Me.status.TabIndex = 7
        '
        'sp_connection
        '
        Me.sp_connection.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.sp_connection.Width = 378
        '
        'TrayIcon
        '
        Me.TrayIcon.ContextMenu = Me.ctx_trayicon
        Me.TrayIcon.Text = "LiveBox AutoReboot"
        Me.TrayIcon.Visible = True
        '
        'ctx_trayicon
        '
        Me.ctx_trayicon.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctx_trayicon_ouvrir, Me.menu_trayicon_demarrer, Me.menu_trayicon_arreter, Me.MenuItem4, Me.ctx_livebox, Me.MenuItem2, Me.ctx_trayicon_apropos, Me.MenuItem5, Me.ctx_trayicon_quitter})
        '
        'ctx_trayicon_ouvrir
        '
        Me.ctx_trayicon_ouvrir.Index = 0
        Me.ctx_trayicon_ouvrir.Text = "Ouvrir"
        '
        'menu_trayicon_demarrer
        '
        Me.menu_trayicon_demarrer.Enabled = False
        Me.menu_trayicon_demarrer.Index = 1
        Me.menu_trayicon_demarrer.Text = "Démarrer"
        '
        'menu_trayicon_arreter
        '
        Me.menu_trayicon_arreter.Index = 2
        Me.menu_trayicon_arreter.Text = "Arrêter"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 3
        Me.MenuItem4.Text = "-"
        '
        'ctx_livebox
        '
        Me.ctx_livebox.Index = 4
        Me.ctx_livebox.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.ctx_trayicon_reboot, Me.ctx_trayicon_configurer})
        Me.ctx_livebox.Text = "LiveBox"
        '
        'ctx_trayicon_reboot
        '
        Me.ctx_trayicon_reboot.Index = 0
        Me.ctx_trayicon_reboot.Text = "Reboot"
        '
        'ctx_trayicon_configurer
        '
        Me.ctx_trayicon_configurer.Index = 1
        Me.ctx_trayicon_configurer.Text = "Configurer"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 5
        Me.MenuItem2.Text = "-"
        '
        'ctx_trayicon_apropos
        '
        Me.ctx_trayicon_apropos.Index = 6
        Me.ctx_trayicon_apropos.Text = "A propos"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 7
        Me.MenuItem5.Text = "-"
        '
        'ctx_trayicon_quitter
        '
        Me.ctx_trayicon_quitter.Index = 8
        Me.ctx_trayicon_quitter.Text = "Quitter"
        '
        'btn_ok
        '
        Me.btn_ok.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_ok.Location = New System.Drawing.Point(120, 280)
        Me.btn_ok.Name = "btn_ok"
        Me.btn_ok.Size = New System.Drawing.Size(72, 23)
        Me.btn_ok.TabIndex = 11
        Me.btn_ok.Text = "OK"
        '
        'btn_annuler
        '
        Me.btn_annuler.CausesValidation = False
        Me.btn_annuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_annuler.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_annuler.Location = New System.Drawing.Point(200, 280)
        Me.btn_annuler.Name = "btn_annuler"
        Me.btn_annuler.Size = New System.Drawing.Size(72, 23)
        Me.btn_annuler.TabIndex = 12
        Me.btn_annuler.Text = "Annuler"
        '
        'txt_site1
        '
        Me.txt_site1.Location = New System.Drawing.Point(24, 32)
        Me.txt_site1.Name = "txt_site1"
        Me.txt_site1.Size = New System.Drawing.Size(200, 20)
        Me.txt_site1.TabIndex = 13
        Me.txt_site1.Text = ""
        '
        'lbl_site
        '
        Me.lbl_site.Location = New System.Drawing.Point(8, 8)
        Me.lbl_site.Name = "lbl_site"
        Me.lbl_site.Size = New System.Drawing.Size(256, 16)
        Me.lbl_site.TabIndex = 14
        Me.lbl_site.Text = "Sites permettant de vérifier la connexion internet"
        '
        'txt_user_admin
        '
        Me.txt_user_admin.Location = New System.Drawing.Point(136, 32)
        Me.txt_user_admin.Name = "txt_user_admin"
        Me.txt_user_admin.Size = New System.Drawing.Size(104, 20)
        Me.txt_user_admin.TabIndex = 15
        Me.txt_user_admin.Text = ""
        '
        'lbl_user_admin
        '
        Me.lbl_user_admin.Location = New System.Drawing.Point(136, 16)
        Me.lbl_user_admin.Name = "lbl_user_admin"
        Me.lbl_user_admin.Size = New System.Drawing.Size(96, 16)
        Me.lbl_user_admin.TabIndex = 16
        Me.lbl_user_admin.Text = "Utilisateur admin"
        '
        'txt_pass_admin
        '
        Me.txt_pass_admin.Location = New System.Drawing.Point(136, 72)
        Me.txt_pass_admin.Name = "txt_pass_admin"
        Me.txt_pass_admin.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txt_pass_admin.Size = New System.Drawing.Size(104, 20)
        Me.txt_pass_admin.TabIndex = 17
        Me.txt_pass_admin.Text = ""
        '
        'lbl_pass_admin
        '
        Me.lbl_pass_admin.Location = New System.Drawing.Point(136, 56)
        Me.lbl_pass_admin.Name = "lbl_pass_admin"
        Me.lbl_pass_admin.Size = New System.Drawing.Size(112, 16)
        Me.lbl_pass_admin.TabIndex = 18
        Me.lbl_pass_admin.Text = "Mot de passe admin"
        '
        'ep_iplivebox
        '
        Me.ep_iplivebox.ContainerControl = Me
        '
        'ep_rootUser
        '
        Me.ep_rootUser.ContainerControl = Me
        '
        'imgList
        '
        Me.imgList.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgList.ImageStream = CType(resources.GetObject("imgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgList.TransparentColor = System.Drawing.Color.Transparent
        '
        'ep_rootPass
        '
        Me.ep_rootPass.ContainerControl = Me
        '
        'ep_interval
        '
        Me.ep_interval.ContainerControl = Me
        '
        'ep_adminUser
        '
        Me.ep_adminUser.ContainerControl = Me
        '
        'ep_adminPass
        '
        Me.ep_adminPass.ContainerControl = Me
        '
        'ep_site1
        '
        Me.ep_site1.ContainerControl = Me
        '
        'MainMenu
        '
        Me.MainMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menu_actions, Me.menu_livebox, Me.menu_aide})
        '
        'menu_actions
        '
        Me.menu_actions.Index = 0
        Me.menu_actions.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menu_demarrer, Me.menu_arreter, Me.MenuItem8, Me.menu_quitter})
        Me.menu_actions.Text = "&Actions"
        '
        'menu_demarrer
        '
        Me.menu_demarrer.Enabled = False
        Me.menu_demarrer.Index = 0
        Me.menu_demarrer.Text = "Démarrer"
        '
        'menu_arreter
        '
        Me.menu_arreter.Index = 1
        Me.menu_arreter.Text = "Arrêter"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 2
        Me.MenuItem8.Text = "-"
        '
        'menu_quitter
        '
        Me.menu_quitter.Index = 3
        Me.menu_quitter.Text = "Quitter"
        '
        'menu_livebox
        '
        Me.menu_livebox.Index = 1
        Me.menu_livebox.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menu_reboot, Me.menu_configurer})
        Me.menu_livebox.Text = "LiveBox"
        '
        'menu_reboot
        '
        Me.menu_reboot.Index = 0
        Me.menu_reboot.Text = "Reboot"
        '
        'menu_configurer
        '
        Me.menu_configurer.Index = 1
        Me.menu_configurer.Text = "Configurer"
        '
        'menu_aide
        '
        Me.menu_aide.Index = 2
        Me.menu_aide.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menu_help, Me.MenuItem3, Me.menu_apropos})
        Me.menu_aide.Text = "&?"
        '
        'menu_help
        '
        Me.menu_help.Index = 0
        Me.menu_help.Text = "Aide"
        Me.menu_help.Visible = False
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 1
        Me.MenuItem3.Text = "-"
        Me.MenuItem3.Visible = False
        '
        'menu_apropos
        '
        Me.menu_apropos.Index = 2
        Me.menu_apropos.Text = "A propos"
        '
        'lbl_verif
        '
        Me.lbl_verif.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_verif.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lbl_verif.Location = New System.Drawing.Point(8, 24)
        Me.lbl_verif.Name = "lbl_verif"
        Me.lbl_verif.Size = New System.Drawing.Size(232, 16)
        Me.lbl_verif.TabIndex = 20
        Me.lbl_verif.Text = "Dernière vérification le"
        '
        'lbl_reboot
        '
        Me.lbl_reboot.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lbl_reboot.Location = New System.Drawing.Point(8, 40)
        Me.lbl_reboot.Name = "lbl_reboot"
        Me.lbl_reboot.Size = New System.Drawing.Size(232, 16)
        Me.lbl_reboot.TabIndex = 21
        Me.lbl_reboot.Text = "Dernier reboot le"
        '
        'lbl_nbrReboot
        '
        Me.lbl_nbrReboot.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lbl_nbrReboot.Location = New System.Drawing.Point(8, 56)
        Me.lbl_nbrReboot.Name = "lbl_nbrReboot"
        Me.lbl_nbrReboot.Size = New System.Drawing.Size(232, 16)
        Me.lbl_nbrReboot.TabIndex = 22
        Me.lbl_nbrReboot.Text = "Nombre de reboot :"
        '
        'tc_livebox
        '
        Me.tc_livebox.Controls.Add(Me.tp_infos)
        Me.tc_livebox.Controls.Add(Me.tp_sites)
        Me.tc_livebox.Controls.Add(Me.tp_identifiant)
        Me.tc_livebox.Controls.Add(Me.tp_preferences)
        Me.tc_livebox.Controls.Add(Me.tp_parametres)
        Me.tc_livebox.HotTrack = True
        Me.tc_livebox.Location = New System.Drawing.Point(8, 8)
        Me.tc_livebox.Name = "tc_livebox"
        Me.tc_livebox.SelectedIndex = 0
        Me.tc_livebox.Size = New System.Drawing.Size(352, 264)
        Me.tc_livebox.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.tc_livebox.TabIndex = 23
        '
        'tp_infos
        '
        Me.tp_infos.Controls.Add(Me.lkl_nouvelle_version)
        Me.tp_infos.Controls.Add(Me.lbl_verif)
        Me.tp_infos.Controls.Add(Me.lbl_reboot)
        Me.tp_infos.Controls.Add(Me.lbl_nbrReboot)
        Me.tp_infos.Location = New System.Drawing.Point(4, 22)
        Me.tp_infos.Name = "tp_infos"
        Me.tp_infos.Size = New System.Drawing.Size(344, 238)
        Me.tp_infos.TabIndex = 0
        Me.tp_infos.Text = "Infos"
        '
        'lkl_nouvelle_version
        '
        Me.lkl_nouvelle_version.Enabled = False
        Me.lkl_nouvelle_version.Location = New System.Drawing.Point(48, 120)
        Me.lkl_nouvelle_version.Name = "lkl_nouvelle_version"
        Me.lkl_nouvelle_version.Size = New System.Drawing.Size(248, 23)
        Me.lkl_nouvelle_version.TabIndex = 23
        Me.lkl_nouvelle_version.TabStop = True
        Me.lkl_nouvelle_version.Text = "Il n'y a pas de nouvelle version"
        Me.lkl_nouvelle_version.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tp_sites
        '
        Me.tp_sites.Controls.Add(Me.btn_sites_defaut)
        Me.tp_sites.Controls.Add(Me.txt_site3)
        Me.tp_sites.Controls.Add(Me.txt_site2)
        Me.tp_sites.Controls.Add(Me.txt_site1)
        Me.tp_sites.Controls.Add(Me.lbl_site)
        Me.tp_sites.Location = New System.Drawing.Point(4, 22)
        Me.tp_sites.Name = "tp_sites"
        Me.tp_sites.Size = New System.Drawing.Size(344, 238)
        Me.tp_sites.TabIndex = 2
        Me.tp_sites.Text = "Sites"
        '
        'btn_sites_defaut
        '
        Me.btn_sites_defaut.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_sites_defaut.Location = New System.Drawing.Point(208, 208)
        Me.btn_sites_defaut.Name = "btn_sites_defaut"
        Me.btn_sites_defaut.Size = New System.Drawing.Size(128, 23)
        Me.btn_sites_defaut.TabIndex = 20
        Me.btn_sites_defaut.Text = "Paramètres par défaut"
        '
        'txt_site3
        '
        Me.txt_site3.Location = New System.Drawing.Point(24, 96)
        Me.txt_site3.Name = "txt_site3"
        Me.txt_site3.Size = New System.Drawing.Size(200, 20)
        Me.txt_site3.TabIndex = 16
        Me.txt_site3.Text = ""
        '
        'txt_site2
        '
        Me.txt_site2.Location = New System.Drawing.Point(24, 64)
        Me.txt_site2.Name = "txt_site2"
        Me.txt_site2.Size = New System.Drawing.Size(200, 20)
        Me.txt_site2.TabIndex = 15
        Me.txt_site2.Text = ""
        '
        'tp_identifiant
        '
        Me.tp_identifiant.Controls.Add(Me.btn_identifiants_defaut)
        Me.tp_identifiant.Controls.Add(Me.lbl_user_admin)
        Me.tp_identifiant.Controls.Add(Me.txt_pass_admin)
        Me.tp_identifiant.Controls.Add(Me.lbl_pass_root)
        Me.tp_identifiant.Controls.Add(Me.lbl_pass_admin)
        Me.tp_identifiant.Controls.Add(Me.lbl_user_root)
        Me.tp_identifiant.Controls.Add(Me.txt_user_root)
        Me.tp_identifiant.Controls.Add(Me.txt_user_admin)
        Me.tp_identifiant.Controls.Add(Me.txt_pass_root)
        Me.tp_identifiant.Location = New System.Drawing.Point(4, 22)
        Me.tp_identifiant.Name = "tp_identifiant"
        Me.tp_identifiant.Size = New System.Drawing.Size(344, 238)
        Me.tp_identifiant.TabIndex = 1
        Me.tp_identifiant.Text = "Identifiants"
        '
        'btn_identifiants_defaut
        '
        Me.btn_identifiants_defaut.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_identifiants_defaut.Location = New System.Drawing.Point(208, 208)
        Me.btn_identifiants_defaut.Name = "btn_identifiants_defaut"
        Me.btn_identifiants_defaut.Size = New System.Drawing.Size(128, 23)
        Me.btn_identifiants_defaut.TabIndex = 19
        Me.btn_identifiants_defaut.Text = "Paramètres par défaut"
        '
        'tp_preferences
        '
        Me.tp_preferences.Controls.Add(Me.btn_test)
        Me.tp_preferences.Controls.Add(Me.btn_preference_defaut)
        Me.tp_preferences.Controls.Add(Me.chk_sound_connexion_internet)
        Me.tp_preferences.Controls.Add(Me.Label5)
        Me.tp_preferences.Controls.Add(Me.chk_popup_connexion_internet)
        Me.tp_preferences.Controls.Add(Me.Label4)
        Me.tp_preferences.Controls.Add(Me.Label3)
        Me.tp_preferences.Controls.Add(Me.Label2)
        Me.tp_preferences.Controls.Add(Me.nud_telnetechecs)
        Me.tp_preferences.Controls.Add(Me.nud_interval)
        Me.tp_preferences.Controls.Add(Me.lbl_interval)
        Me.tp_preferences.Controls.Add(Me.Label1)
        Me.tp_preferences.Location = New System.Drawing.Point(4, 22)
        Me.tp_preferences.Name = "tp_preferences"
        Me.tp_preferences.Size = New System.Drawing.Size(344, 238)
        Me.tp_preferences.TabIndex = 4
        Me.tp_preferences.Text = "Préférences"
        '
        'btn_test
        '
        Me.btn_test.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_test.Location = New System.Drawing.Point(280, 176)
        Me.btn_test.Name = "btn_test"
        Me.btn_test.Size = New System.Drawing.Size(56, 23)
        Me.btn_test.TabIndex = 22
        Me.btn_test.Text = "Test"
        '
        'btn_preference_defaut
        '
        Me.btn_preference_defaut.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_preference_defaut.Location = New System.Drawing.Point(208, 208)
        Me.btn_preference_defaut.Name = "btn_preference_defaut"
        Me.btn_preference_defaut.Size = New System.Drawing.Size(128, 23)
        Me.btn_preference_defaut.TabIndex = 21
        Me.btn_preference_defaut.Text = "Paramètres par défaut"
        '
        'chk_sound_connexion_internet
        '
        Me.chk_sound_connexion_internet.Checked = True
        Me.chk_sound_connexion_internet.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_sound_connexion_internet.Location = New System.Drawing.Point(40, 144)
        Me.chk_sound_connexion_internet.Name = "chk_sound_connexion_internet"
        Me.chk_sound_connexion_internet.Size = New System.Drawing.Size(240, 24)
        Me.chk_sound_connexion_internet.TabIndex = 20
        Me.chk_sound_connexion_internet.Text = "La liveBox n'est plus connectée à Internet."
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(16, 128)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(168, 16)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "Jouer un signal sonore quand :"
        '
        'chk_popup_connexion_internet
        '
        Me.chk_popup_connexion_internet.Checked = True
        Me.chk_popup_connexion_internet.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_popup_connexion_internet.Location = New System.Drawing.Point(40, 96)
        Me.chk_popup_connexion_internet.Name = "chk_popup_connexion_internet"
        Me.chk_popup_connexion_internet.Size = New System.Drawing.Size(240, 24)
        Me.chk_popup_connexion_internet.TabIndex = 18
        Me.chk_popup_connexion_internet.Text = "La LiveBox n'est plus connectée à Internet."
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(144, 16)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Afficher un Pop-Up quand :"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(240, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 16)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "echec(s)."
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(192, 16)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Arrêter les tentatives de reboot après"
        '
        'nud_telnetechecs
        '
        Me.nud_telnetechecs.Location = New System.Drawing.Point(200, 48)
        Me.nud_telnetechecs.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nud_telnetechecs.Name = "nud_telnetechecs"
        Me.nud_telnetechecs.Size = New System.Drawing.Size(40, 20)
        Me.nud_telnetechecs.TabIndex = 14
        Me.nud_telnetechecs.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'nud_interval
        '
        Me.nud_interval.Location = New System.Drawing.Point(200, 16)
        Me.nud_interval.Maximum = New Decimal(New Integer() {1440, 0, 0, 0})
        Me.nud_interval.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nud_interval.Name = "nud_interval"
        Me.nud_interval.Size = New System.Drawing.Size(40, 20)
        Me.nud_interval.TabIndex = 11
        Me.nud_interval.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'lbl_interval
        '
        Me.lbl_interval.Location = New System.Drawing.Point(40, 16)
        Me.lbl_interval.Name = "lbl_interval"
        Me.lbl_interval.Size = New System.Drawing.Size(160, 16)
        Me.lbl_interval.TabIndex = 12
        Me.lbl_interval.Text = "Vérifier la connexion toutes les"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(240, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 16)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "minutes."
        '
        'tp_parametres
        '
        Me.tp_parametres.Controls.Add(Me.btn_parametres_defaut)
        Me.tp_parametres.Controls.Add(Me.btn_configurer)
        Me.tp_parametres.Controls.Add(Me.lbl_totelnet)
        Me.tp_parametres.Controls.Add(Me.nud_totelnet)
        Me.tp_parametres.Controls.Add(Me.lbl_toping)
        Me.tp_parametres.Controls.Add(Me.nud_toping)
        Me.tp_parametres.Controls.Add(Me.lbl_ip)
        Me.tp_parametres.Controls.Add(Me.txt_ip)
        Me.tp_parametres.Location = New System.Drawing.Point(4, 22)
        Me.tp_parametres.Name = "tp_parametres"
        Me.tp_parametres.Size = New System.Drawing.Size(344, 238)
        Me.tp_parametres.TabIndex = 3
        Me.tp_parametres.Text = "Paramètres"
        '
        'btn_parametres_defaut
        '
        Me.btn_parametres_defaut.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_parametres_defaut.Location = New System.Drawing.Point(208, 208)
        Me.btn_parametres_defaut.Name = "btn_parametres_defaut"
        Me.btn_parametres_defaut.Size = New System.Drawing.Size(128, 23)
        Me.btn_parametres_defaut.TabIndex = 22
        Me.btn_parametres_defaut.Text = "Paramètres par défaut"
        '
        'btn_configurer
        '
        Me.btn_configurer.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_configurer.Location = New System.Drawing.Point(168, 24)
        Me.btn_configurer.Name = "btn_configurer"
        Me.btn_configurer.Size = New System.Drawing.Size(75, 24)
        Me.btn_configurer.TabIndex = 15
        Me.btn_configurer.Text = "Configurer"
        '
        'lbl_totelnet
        '
        Me.lbl_totelnet.Location = New System.Drawing.Point(24, 80)
        Me.lbl_totelnet.Name = "lbl_totelnet"
        Me.lbl_totelnet.Size = New System.Drawing.Size(88, 16)
        Me.lbl_totelnet.TabIndex = 14
        Me.lbl_totelnet.Text = "Telnet Time Out"
        '
        'nud_totelnet
        '
        Me.nud_totelnet.Location = New System.Drawing.Point(120, 80)
        Me.nud_totelnet.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nud_totelnet.Name = "nud_totelnet"
        Me.nud_totelnet.Size = New System.Drawing.Size(40, 20)
        Me.nud_totelnet.TabIndex = 13
        Me.nud_totelnet.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'lbl_toping
        '
        Me.lbl_toping.Location = New System.Drawing.Point(32, 56)
        Me.lbl_toping.Name = "lbl_toping"
        Me.lbl_toping.Size = New System.Drawing.Size(80, 16)
        Me.lbl_toping.TabIndex = 12
        Me.lbl_toping.Text = "Ping Time Out"
        '
        'nud_toping
        '
        Me.nud_toping.Location = New System.Drawing.Point(120, 56)
        Me.nud_toping.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nud_toping.Name = "nud_toping"
        Me.nud_toping.Size = New System.Drawing.Size(40, 20)
        Me.nud_toping.TabIndex = 11
        Me.nud_toping.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'ep_site2
        '
        Me.ep_site2.ContainerControl = Me
        '
        'ep_site3
        '
        Me.ep_site3.ContainerControl = Me
        '
        'btn_appliquer
        '
        Me.btn_appliquer.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btn_appliquer.Enabled = False
        Me.btn_appliquer.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_appliquer.Location = New System.Drawing.Point(280, 280)
        Me.btn_appliquer.Name = "btn_appliquer"
        Me.btn_appliquer.TabIndex = 24
        Me.btn_appliquer.Text = "Appliquer"
        '
        'BlendPanel1
        '
        Me.BlendPanel1.Blend = New VbPowerPack.BlendFill(VbPowerPack.BlendStyle.Vertical, System.Drawing.Color.MidnightBlue, System.Drawing.Color.White)
        Me.BlendPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BlendPanel1.Location = New System.Drawing.Point(0, 0)
        Me.BlendPanel1.Name = "BlendPanel1"
        Me.BlendPanel1.Size = New System.Drawing.Size(378, 339)
        Me.BlendPanel1.TabIndex = 23
        '
        'frmMain
        '
        Me.AcceptButton = Me.btn_ok
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btn_annuler
        Me.ClientSize = New System.Drawing.Size(378, 339)
        Me.Controls.Add(Me.btn_appliquer)
        Me.Controls.Add(Me.tc_livebox)
        Me.Controls.Add(Me.btn_annuler)
        Me.Controls.Add(Me.btn_ok)
        Me.Controls.Add(Me.status)
        Me.Controls.Add(Me.BlendPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LiveBox AutoReboot"
        Me.TransparencyKey = System.Drawing.Color.Lime
        CType(Me.sp_connection, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tc_livebox.ResumeLayout(False)
        Me.tp_infos.ResumeLayout(False)
        Me.tp_sites.ResumeLayout(False)
        Me.tp_identifiant.ResumeLayout(False)
        Me.tp_preferences.ResumeLayout(False)
        CType(Me.nud_telnetechecs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_interval, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tp_parametres.ResumeLayout(False)
        CType(Me.nud_totelnet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nud_toping, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
