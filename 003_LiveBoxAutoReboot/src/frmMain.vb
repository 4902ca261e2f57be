' Runs a tray-resident monitor that checks Internet access on a timer and, when the check fails,
' calls StartReboot, which passes the configured IP address and root credentials to
' clReboot.BeginReboot. The Windows Forms timer drives checkConnection. Results come back through
' the Reboot events OnEndPing and OnEndReboot, and repeated failed reboots stop the timer through
' arreter. Settings live in an HCAppConfig store: getSettings fills the controls, any edit enables
' the Appliquer button, and OK or Appliquer validate the fields before saveSettings writes them
' and builds a new clReboot. A version check at load, plus an optional popup and sound, report
' events to the user.
Imports System.Xml
Imports Microsoft.VisualBasic
Imports System.Threading
' Attention
' Le signal sonore demande à jouer un fichier wav placé dans le dossier sound.
' cela ne foncitonne pas de retirer le fichier wav. DONC LAISSER LA.


Public Class frmMain
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        ' Visual styles apply only to controls created after this call, so it has to come before
        ' InitializeComponent.
        System.Windows.Forms.Application.EnableVisualStyles()
        System.Windows.Forms.Application.DoEvents()

        'Cet appel est nécessaire au Concepteur Windows Form.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Filled by getSettings and passed only to the clReboot built in frmMain_Load; saveSettings
    ''' reads the spin boxes directly instead of these fields.
    ''' </summary>
    Dim pingTimeOut As Integer
    Dim telnetTimeOut As Integer
    ''' <summary>
    ''' Counts consecutive failed reboots reported by OnEndReboot; a success resets it to zero.
    ''' </summary>
    Dim telnetEchecs As Integer = 0
    ''' <summary>
    ''' Because the field is WithEvents, assigning a new instance moves the Handles bindings of
    ''' OnEndPing and OnEndReboot to that instance and detaches them from the old one.
    ''' </summary>
    WithEvents Reboot As clReboot
    ''' <summary>
    ''' Not declared WithEvents, so its Tick handler is attached with AddHandler in frmMain_Load; a
    ''' Windows Forms timer ticks on the UI thread.
    ''' </summary>
    Dim pingTimer As New System.Windows.Forms.Timer
    ''' <summary>
    ''' Every Validating handler overwrites this one flag, so it holds the result of whichever field
    ''' was validated last. OK and Appliquer validate every field again and save only when no field
    ''' shows its error.
    ''' </summary>
    Dim Valid As Boolean
    Dim mySettings As New HCAppConfig.AppConfig
    ''' <summary>
    ''' Reboots started since the program began; it is shown in lbl_nbrReboot and never written to
    ''' the settings.
    ''' </summary>
    Dim nbrReboot As Integer
    ''' <summary>
    ''' Relative paths resolve against the process's current directory and are loaded when the form
    ''' is constructed, so the icon files must be there before the form can be created.
    ''' </summary>
    Dim StartIcon As New Icon(".\Images\icon16.ico")
    Dim StopIcon As New Icon(".\Images\icon16stop.ico")
    Dim NoConnexion As Boolean = False
    WithEvents lastversion As New TaldaRel.clVersions
    Dim WithEvents NotificationWindow As New VbPowerPack.NotificationWindow
    Dim sound As ZendeRel.SoundPlayer

    Private Sub btn_reboot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        StartReboot()
    End Sub

    Private Sub StartReboot()
        Try
            status.Panels.Item(0).Text = "La Livebox est déconnectée. Reboot..."
            Reboot.BeginReboot(txt_ip.Text, txt_user_root.Text, txt_pass_root.Text)
            ' The counter and timestamp change as soon as BeginReboot returns, before OnEndReboot
            ' reports whether the reboot worked; if BeginReboot throws, both are skipped and
            ' Err.Description is shown instead.
            nbrReboot += 1
            lbl_reboot.Text = "Dernier reboot le " & Now
            lbl_nbrReboot.Text = "Nombre de reboot : " & nbrReboot
        Catch
            MessageBox.Show(Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Raised by clReboot when a ping round ends; false starts a reboot at once, true only updates
    ''' the status bar.
    ''' </summary>
    Private Sub OnEndPing(ByVal connected As Boolean) Handles Reboot.OnEndPing
        If Not connected Then
            ' Uses the checkbox's current state, so an unsaved tick already takes effect here, as
            ' it does in Notify.
            If chk_sound_connexion_internet.Checked Then
                sound = New ZendeRel.SoundPlayer(".\Sounds\deco.wav")
                sound.PlaySound()
            End If
            Notify(vbCrLf & "La liveBox n'est plus connectée à Internet. Procédure de reboot en cours.")
            NoConnexion = True
            StartReboot()
        Else
            status.Panels.Item(0).Text = "La Livebox est connectée."
            If NoConnexion Then
                NoConnexion = False
            End If
        End If
    End Sub

    Private Sub btn_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ok.Click
        ' An enabled Appliquer button means there are edits not yet saved; with none, OK only
        ' hides the window without validating.
        If btn_appliquer.Enabled Then
            ' ValidateChildren raises Validating on the child controls, which sets each field's
            ' error provider as well as Valid.
            Me.ValidateChildren()
            If Valid And Not ErrorShown() Then
                saveSettings()
                Me.Hide()
            Else
                MsgBox("Il y a des erreurs. Merci de vérifier les données saisies.", MsgBoxStyle.Exclamation)
            End If
        Else
            Me.Hide()
        End If
    End Sub

    ''' <summary>
    ''' End stops the process at once, without running form closing handlers or Dispose calls.
    ''' </summary>
    Private Sub btn_quitter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        End
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TrayIcon.Icon = StartIcon
        TrayIcon.Visible = True
        getSettings()
        ' This must follow getSettings, because the timeouts are read there and are still zero
        ' before it. They are passed only at construction, so saveSettings builds Reboot again.
        Reboot = New clReboot(pingTimeOut, telnetTimeOut)
        ' Runs the first check immediately instead of waiting for one full timer interval.
        checkConnection()
        ' The spin box holds minutes; for example, 5 gives 5 * 60000 = 300000 milliseconds between
        ' checks.
        pingTimer.Interval = nud_interval.Value * 60000
        AddHandler pingTimer.Tick, AddressOf OnPingTimer
        pingTimer.Start()
        CheckVersion()
    End Sub


    Private Sub CheckVersion()
        ' The running product version is compared asynchronously, and the answer arrives in
        ' OnEndCheckVersion.
        lastversion.BeginCompareVersion(New System.Version(System.Windows.Forms.Application.ProductVersion), "http://autoreboot.example/versions.xml")
    End Sub

    Private Sub OnEndCheckVersion(ByVal maj As Boolean) Handles lastversion.OnEndCompareVersion
        If maj Then
            Notify(vbCrLf & "Une nouvelle version de LiveBox AutoReboot est disponible sur le site " & vbCrLf & "www.autoreboot.example")
            ' This is the only place shown that sets the text of the new-version link and enables
            ' it.
            lkl_nouvelle_version.Text = "Une nouvelle version est disponible"
            lkl_nouvelle_version.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' Creates a new Ping for each call and treats any exception from PingHost as unreachable,
    ''' showing a message box before returning False.
    ''' </summary>
    Private Function checkLiveBoxConnexion() As Boolean
        Try
            Dim ipping As New nsoftware.IPWorks.Ping
            ipping.Timeout = 10
            ipping.PingHost(txt_ip.Text)
            Return True
        Catch ex As Exception
            MsgBox("Impossible de communiquer avec la LiveBox. Vérifiez que vous avez saisie correctement l'adresse IP. Vérifiez les branchements. Si nécessaire, débranchez et rebranchez la LiveBox.", MsgBoxStyle.Exclamation)
            Return False
        End Try
    End Function

    Private Sub OnPingTimer(ByVal sender As Object, ByVal e As System.EventArgs)
        checkConnection()
    End Sub

    Private Sub checkConnection()
        status.Panels.Item(0).Text = "Vérification de la connexion..."
        ' Passes the three check sites as they appear in the text boxes, saved or not; the result
        ' arrives later through OnEndPing.
        Reboot.BeginPing(txt_site1.Text, txt_site2.Text, txt_site3.Text)
        ' The timestamp records when the check was started, not when it finished.
        lbl_verif.Text = "Dernière vérification le " & Now
    End Sub

    Private Sub btn_annuler_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_annuler.Click
        ' Reloading the stored settings discards unsaved edits, and getSettings disables Appliquer
        ' again.
        If btn_appliquer.Enabled Then
            getSettings()
        End If
        Me.Hide()
    End Sub

    Private Sub HideWindow()
        ' Minimizing hides the form, so it then lives only in the tray until RestoreWindow shows
        ' it.
        If Me.WindowState = FormWindowState.Minimized Then
            Me.Hide()
        End If
    End Sub

    Private Sub RestoreWindow()
        ' Show comes before resetting WindowState; the Resize that follows sees Normal, so
        ' HideWindow leaves the form visible.
        Me.Show()
        Me.WindowState = FormWindowState.Normal
        Me.Focus()
    End Sub

    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        HideWindow()
    End Sub

    Private Sub ctx_trayicon_ouvrir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctx_trayicon_ouvrir.Click

        RestoreWindow()
    End Sub

    ''' <summary>
    ''' nud_interval_ValueChanged_1 handles the same event to enable Appliquer, yet the timer takes
    ''' the new interval here at once, even if the edit is later cancelled.
    ''' </summary>
    Private Sub nud_interval_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud_interval.ValueChanged

        pingTimer.Interval = nud_interval.Value * 60000

    End Sub

    ''' <summary>
    ''' Writes every field under a fixed key; numbers and check states are stored as their ToString
    ''' text and are converted back in getSettings.
    ''' </summary>
    Private Sub saveSettings()
        mySettings.SetValue("ipLivebox", Me.txt_ip.Text, True)
        mySettings.SetValue("rootUser", Me.txt_user_root.Text, True)
        mySettings.SetValue("rootPass", Me.txt_pass_root.Text, True)
        mySettings.SetValue("adminUser", Me.txt_user_admin.Text, True)
        mySettings.SetValue("adminPass", Me.txt_pass_admin.Text, True)
        mySettings.SetValue("checkSite1", Me.txt_site1.Text, True)
        mySettings.SetValue("checkSite2", Me.txt_site2.Text, True)
        mySettings.SetValue("checkSite3", Me.txt_site3.Text, True)
        mySettings.SetValue("toPing", Me.nud_toping.Value.ToString, True)
        mySettings.SetValue("toTelnet", Me.nud_totelnet.Value.ToString, True)
        mySettings.SetValue("checkTime", Me.nud_interval.Value.ToString, True)
        mySettings.SetValue("telnetEchecs", Me.nud_telnetechecs.Value.ToString, True)
        mySettings.SetValue("popupNoConnexion", Me.chk_popup_connexion_internet.Checked.ToString, True)
        mySettings.SetValue("soundNoConnexion", Me.chk_sound_connexion_internet.Checked.ToString, True)
        ' A new clReboot is needed because the timeouts are given only to its constructor; a ping
        ' or reboot still running on the old instance no longer reaches the handlers.
        Reboot = New clReboot(Me.nud_toping.Value, Me.nud_totelnet.Value)

        Me.btn_appliquer.Enabled = False
    End Sub

    ''' <summary>
    ''' Assigning each control raises its changed handler, which enables Appliquer; that is why
    ''' Appliquer is disabled again as the last step.
    ''' </summary>
    Private Sub getSettings()
        txt_ip.Text = mySettings.GetValue("ipLivebox")
        txt_user_root.Text = mySettings.GetValue("rootUser")
        txt_pass_root.Text = mySettings.GetValue("rootPass")
        txt_user_admin.Text = mySettings.GetValue("adminUser")
        txt_pass_admin.Text = mySettings.GetValue("adminPass")
        txt_site1.Text = mySettings.GetValue("checkSite1")
        txt_site2.Text = mySettings.GetValue("checkSite2")
        txt_site3.Text = mySettings.GetValue("checkSite3")
        ' Stored values are converted on assignment and must lie within each spin box's Minimum
        ' and Maximum, or the assignment throws; this one also resets the timer interval through
        ' nud_interval_ValueChanged.
        nud_interval.Value = mySettings.GetValue("checkTime")
        pingTimeOut = mySettings.GetValue("toPing")
        telnetTimeOut = mySettings.GetValue("toTelnet")
        nud_telnetechecs.Value = CInt(mySettings.GetValue("telnetEchecs"))

        ' The timeout fields are read first and then copied into the spin boxes, so both hold the
        ' same stored values.
        nud_toping.Value = pingTimeOut
        nud_totelnet.Value = telnetTimeOut
        chk_popup_connexion_internet.Checked = mySettings.GetValue("popupNoConnexion")
        chk_sound_connexion_internet.Checked = mySettings.GetValue("soundNoConnexion")

        Me.btn_appliquer.Enabled = False

    End Sub

    ''' <summary>
    ''' Uses Or rather than OrElse, so all nine error providers are queried; any non-empty message
    ''' makes the form invalid, whatever Valid holds.
    ''' </summary>
    Private Function ErrorShown() As Boolean
        Return ep_iplivebox.GetError(txt_ip) <> "" Or ep_rootUser.GetError(txt_user_root) <> "" Or _
            ep_rootPass.GetError(txt_pass_root) <> "" Or ep_adminUser.GetError(txt_user_admin) <> "" Or _
            ep_adminPass.GetError(txt_pass_admin) <> "" Or ep_site1.GetError(txt_site1) <> "" Or _
            ep_site2.GetError(txt_site2) <> "" Or ep_site3.GetError(txt_site3) <> "" Or _
            ep_interval.GetError(nud_interval) <> ""
    End Function

    ''' <summary>
    ''' Each text validator follows the same pattern: a blank or whitespace-only entry sets an error
    ''' message, anything else clears it, and Valid is overwritten either way.
    ''' </summary>
    Private Sub txt_ip_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txt_ip.Validating
        If Trim(txt_ip.Text) = "" Then
            ep_iplivebox.SetError(txt_ip, "Vous devez indiquer l'adresse IP de la Livebox.")
            Valid = False
        Else
            ep_iplivebox.SetError(txt_ip, "")
            Valid = True
        End If
    End Sub

    Private Sub txt_user_root_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txt_user_root.Validating
        If Trim(txt_user_root.Text) = "" Then
            ep_rootUser.SetError(txt_user_root, "Vous devez indiquer l'identifiant.")
            Valid = False
        Else
            ep_rootUser.SetError(txt_user_root, "")
            Valid = True

        End If
    End Sub

    Private Sub TrayIcon_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrayIcon.DoubleClick
        RestoreWindow()
    End Sub

    Private Sub ctx_trayicon_reboot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctx_trayicon_reboot.Click
        StartReboot()
    End Sub

    Private Sub ctx_trayicon_quitter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctx_trayicon_quitter.Click
        End
    End Sub

    Private Sub showApropos()
        Dim frm As New frmApropos
        frm.ShowDialog()
    End Sub

    Private Sub ctx_trayicon_apropos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctx_trayicon_apropos.Click
        showApropos()
    End Sub

    Private Sub txt_pass_root_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txt_pass_root.Validating
        If Trim(txt_pass_root.Text) = "" Then
            ep_rootPass.SetError(txt_pass_root, "Vous devez indiquer le mot de passe.")
            Valid = False
        Else
            ep_rootPass.SetError(txt_pass_root, "")
            Valid = True
        End If

    End Sub

    Private Sub nud_interval_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles nud_interval.Validating
        ' Rejects zero or below, so a saved interval is at least one unit, which gives the timer
        ' at least 60000 milliseconds.
        If nud_interval.Value <= 0 Then
            ep_interval.SetError(nud_interval, "Une minute minimum.")
            Valid = False
        Else
            ep_interval.SetError(nud_interval, "")
            Valid = True
        End If
    End Sub


    Private Sub txt_user_admin_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txt_user_admin.Validating
        If Trim(txt_user_admin.Text) = "" Then
            ep_adminUser.SetError(txt_user_admin, "Vous devez indiquer l'identifiant.")
            Valid = False
        Else
            ep_adminUser.SetError(txt_user_admin, "")
            Valid = True
        End If
    End Sub

    Private Sub txt_pass_admin_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txt_pass_admin.Validating
        If Trim(txt_pass_admin.Text) = "" Then
            ep_adminPass.SetError(txt_pass_admin, "Vous devez indiquer le mot de passe.")
            Valid = False
        Else
            ep_adminPass.SetError(txt_pass_admin, "")
            Valid = True
        End If
    End Sub

    Private Sub txt_site1_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txt_site1.Validating
        If Trim(txt_site1.Text) = "" Then
            ep_site1.SetError(txt_site1, "Vous devez indiquer l'adresse d'un site internet.")
            Valid = False
        Else
            ep_site1.SetError(txt_site1, "")
            Valid = True
        End If
    End Sub

    Private Sub txt_site2_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txt_site2.Validating
        If Trim(txt_site2.Text) = "" Then
            ep_site2.SetError(txt_site2, "Vous devez indiquer l'adresse d'un site internet.")
            Valid = False
        Else
            ep_site2.SetError(txt_site2, "")
            Valid = True
        End If
    End Sub

    Private Sub txt_site3_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txt_site3.Validating
        If Trim(txt_site3.Text) = "" Then
            ep_site3.SetError(txt_site3, "Vous devez indiquer l'adresse d'un site internet.")
            Valid = False
        Else
            ep_site3.SetError(txt_site3, "")
            Valid = True
        End If
    End Sub


    Private Sub menu_apropos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu_apropos.Click
        showApropos()
    End Sub

    Private Sub menu_demarrer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu_demarrer.Click
        demarrer()
    End Sub

    ''' <summary>
    ''' Restarting the timer begins a fresh interval, so the next check comes one full interval
    ''' later; the two menu pairs are toggled so that only the opposite action stays enabled.
    ''' </summary>
    Private Sub demarrer()
        Me.TrayIcon.Icon = Me.StartIcon
        Me.pingTimer.Start()
        menu_demarrer.Enabled = False
        menu_arreter.Enabled = True
        menu_trayicon_demarrer.Enabled = False
        menu_trayicon_arreter.Enabled = True
    End Sub

    ''' <summary>
    ''' Stopping only halts the timer; a ping or reboot already started still raises its event.
    ''' </summary>
    Private Sub arreter()
        Me.TrayIcon.Icon = Me.StopIcon
        Me.pingTimer.Stop()
        menu_demarrer.Enabled = True
        menu_arreter.Enabled = False
        menu_trayicon_demarrer.Enabled = True
        menu_trayicon_arreter.Enabled = False
    End Sub

    Private Sub menu_arreter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu_arreter.Click
        arreter()
    End Sub

    Private Sub menu_quitter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu_quitter.Click
        End
    End Sub

    Private Sub btn_configurer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_configurer.Click

        configurer()
    End Sub

    Private Sub configurer()
        ' The wait cursor covers the blocking ping in checkLiveBoxConnexion.
        Cursor = Cursors.WaitCursor
        If checkLiveBoxConnexion() Then
            Process.Start("http://" & txt_ip.Text)
        End If
        Cursor = Cursors.Default

    End Sub

    Private Sub menu_reboot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu_reboot.Click
        StartReboot()
    End Sub

    Private Sub menu_configurer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu_configurer.Click
        configurer()
    End Sub

    Private Sub ctx_trayicon_configurer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctx_trayicon_configurer.Click
        configurer()
    End Sub

    Private Sub menu_trayicon_arreter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu_trayicon_arreter.Click
        arreter()
    End Sub

    Private Sub menu_trayicon_demarrer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu_trayicon_demarrer.Click
        demarrer()
    End Sub

    ''' <summary>
    ''' For example, with nud_telnetechecs at 2: a first failure makes telnetEchecs 1, a second
    ''' makes it 2, which stops the service and resets the count to 0; any success in between resets
    ''' it too.
    ''' </summary>
    Private Sub OnEndReboot(ByVal telnetsuccess As Boolean) Handles Reboot.OnEndReboot
        If Not telnetsuccess Then
            telnetEchecs += 1
            If telnetEchecs >= nud_telnetechecs.Value Then
                arreter()
                telnetEchecs = 0
                ' The counter is reset before this modal message box, so a further failure after a
                ' restart begins counting from zero again.
                MessageBox.Show("La commande de reboot n'a pas été reçu correctement par la LiveBox  :" & Err.Description & vbCrLf & "Vérifiez vos connexions et, si nécessaire, débranchez et rebranchez l'alimentation électrique de la LiveBox." & vbCrLf & "Le service est arrêté. Redémarrez le service une fois que la connexion avec la LiveBox sera rétablie.")
            End If
        Else
            telnetEchecs = 0
        End If
    End Sub

    Private Sub menu_help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menu_help.Click
        Help.ShowHelp(Me, hp_lba.HelpNamespace)
    End Sub

    Private Sub NotificationWindow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotificationWindow.Click
        RestoreWindow()
    End Sub

    Private Delegate Sub DisplayNotification(ByVal strMessage As String)
    ''' <summary>
    ''' Invoke runs DisplayNotificationWindow on the thread that owns the form and waits for it, so
    ''' the popup is built there whichever thread calls Notify; nothing happens while popups are
    ''' unchecked.
    ''' </summary>
    Private Sub Notify(ByVal strMessage As String)
        If chk_popup_connexion_internet.Checked Then
            Invoke(New DisplayNotification(AddressOf DisplayNotificationWindow), strMessage)
        End If
    End Sub

    Private Sub DisplayNotificationWindow(ByVal strMessage As String)
        Dim fromImage As Image
        ' The image is reloaded from disk on every popup, and released once its thumbnail is made.
        fromImage = Bitmap.FromFile("./Images/icon.gif")
        With NotificationWindow
            .CloseButton = True
            ' A 32 by 32 thumbnail is taken so that the loaded image can be disposed once the
            ' popup has been given its copy.
            .CornerImage = fromImage.GetThumbnailImage(32, 32, Nothing, Nothing)
            .Blend = New VbPowerPack.BlendFill(VbPowerPack.BlendStyle.Vertical, Color.LightSlateGray, Color.White)
            .ImageTransparentColor = Color.Lime
            .TextIsHyperLink = False
            .DefaultTimeout = 5000
            .ShowStyle = VbPowerPack.NotificationShowStyle.SlideAndFade
            .Notify(strMessage)
        End With
        fromImage.Dispose()
    End Sub

    ''' <summary>
    ''' Applies the same validation rule as OK but keeps the window open after saving.
    ''' </summary>
    Private Sub btn_appliquer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_appliquer.Click
        Me.ValidateChildren()
        If Valid And Not ErrorShown() Then
            saveSettings()
        Else
            MsgBox("Il y a des erreurs. Merci de vérifier les données saisies.", MsgBoxStyle.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' The default buttons only fill the controls; the resulting change events enable Appliquer,
    ''' and nothing is stored until Appliquer or OK.
    ''' </summary>
    Private Sub btn_identifiants_defaut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_identifiants_defaut.Click
        txt_user_root.Text = "root"
        txt_pass_root.Text = "1234"
        txt_user_admin.Text = "admin"
        txt_pass_admin.Text = "admin"
    End Sub

    Private Sub btn_sites_defaut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_sites_defaut.Click
        txt_site1.Text = "www.wanadoo.fr"
        txt_site2.Text = "www.google.fr"
        txt_site3.Text = "www.microsoft.fr"
    End Sub

    Private Sub btn_preference_defaut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_preference_defaut.Click
        nud_interval.Value = 5
        nud_telnetechecs.Value = 1
        chk_popup_connexion_internet.Checked = True
        chk_sound_connexion_internet.Checked = True
    End Sub

    ''' <summary>
    ''' Every editable control has a handler like this one, so any change, including one made by
    ''' getSettings or a default button, marks the settings as unsaved.
    ''' </summary>
    Private Sub txt_site1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_site1.TextChanged
        Me.btn_appliquer.Enabled = True
    End Sub

    Private Sub txt_user_root_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_user_root.TextChanged
        Me.btn_appliquer.Enabled = True
    End Sub

    Private Sub txt_pass_root_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_pass_root.TextChanged
        Me.btn_appliquer.Enabled = True
    End Sub

    Private Sub txt_user_admin_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_user_admin.TextChanged
        Me.btn_appliquer.Enabled = True
    End Sub

    Private Sub txt_pass_admin_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_pass_admin.TextChanged
        Me.btn_appliquer.Enabled = True
    End Sub

    Private Sub txt_site2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_site2.TextChanged
        Me.btn_appliquer.Enabled = True
    End Sub

    Private Sub txt_site3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_site3.TextChanged
        Me.btn_appliquer.Enabled = True
    End Sub

    Private Sub nud_interval_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud_interval.ValueChanged
        Me.btn_appliquer.Enabled = True
    End Sub

    Private Sub nud_telnetechecs_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud_telnetechecs.ValueChanged
        Me.btn_appliquer.Enabled = True
    End Sub

    Private Sub chk_popup_connexion_internet_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_popup_connexion_internet.CheckedChanged
        Me.btn_appliquer.Enabled = True
    End Sub

    Private Sub chk_sound_connexion_internet_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_sound_connexion_internet.CheckedChanged
        Me.btn_appliquer.Enabled = True
    End Sub

    Private Sub txt_ip_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_ip.TextChanged
        Me.btn_appliquer.Enabled = True
    End Sub

    Private Sub nud_toping_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud_toping.ValueChanged
        Me.btn_appliquer.Enabled = True
    End Sub

    Private Sub nud_totelnet_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud_totelnet.ValueChanged
        Me.btn_appliquer.Enabled = True
    End Sub

    Private Sub btn_parametres_defaut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_parametres_defaut.Click
        txt_ip.Text = "192.168.1.1"
        ' The strings are converted to Decimal on assignment to Value.
        nud_toping.Value = "15"
        nud_totelnet.Value = "10"
    End Sub

    ''' <summary>
    ''' Plays the same sound and popup as a lost connection, using the current checkbox states, so
    ''' the user can preview them without a real outage.
    ''' </summary>
    Private Sub btn_test_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_test.Click
        If chk_sound_connexion_internet.Checked Then
            sound = New ZendeRel.SoundPlayer(".\Sounds\deco.wav")
            sound.PlaySound()
        End If
        Notify(vbCrLf & "TEST")
    End Sub

    Private Sub lkl_nouvelle_version_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lkl_nouvelle_version.LinkClicked
        ' Process.Start with a URL opens it through the shell, normally in the default browser.
        Process.Start("http://autoreboot.example/download/LiveBoxAutoReboot.exe")
    End Sub
End Class
