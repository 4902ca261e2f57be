Imports LiveBox_AutoReboot

''' <summary>
''' Drives frmMain directly: its private handlers and settings methods are invoked by reflection
''' through CallPrivate, and the outcome is read from its controls and private fields.
''' </summary>
Public Class FrmMainTests

    <Fact>
    Public Sub SavedSettingsAreLoadedByTheNextStart()
        ' The first form only writes the settings. The second form is created after the first is
        ' disposed, so the values can only reach it through saveSettings and then getSettings.
        Using form As New frmMain
            form.txt_ip.Text = "127.0.0.2"
            form.txt_user_root.Text = "rootuser"
            form.txt_site3.Text = "site3.example"
            form.nud_interval.Value = 7
            form.nud_toping.Value = 9
            form.nud_telnetechecs.Value = 4
            form.chk_sound_connexion_internet.Checked = False
            CallPrivate(form, "saveSettings")
        End Using
        Using form As New frmMain
            CallPrivate(form, "getSettings")
            Assert.Equal("127.0.0.2", form.txt_ip.Text)
            Assert.Equal("rootuser", form.txt_user_root.Text)
            Assert.Equal("site3.example", form.txt_site3.Text)
            Assert.Equal(7D, form.nud_interval.Value)
            Assert.Equal(9D, form.nud_toping.Value)
            Assert.Equal(4D, form.nud_telnetechecs.Value)
            Assert.False(form.chk_sound_connexion_internet.Checked)
            ' This box was never set above, so its checked state comes from what was saved or from
            ' its default.
            Assert.True(form.chk_popup_connexion_internet.Checked)
            ' Right after loading, Appliquer is expected to be disabled because nothing has been
            ' edited yet.
            Assert.False(form.btn_appliquer.Enabled)
            ' An edit then Annuler brings the saved values back.
            form.txt_ip.Text = "edited"
            CallPrivate(form, "btn_annuler_Click", form.btn_annuler, EventArgs.Empty)
            Assert.Equal("127.0.0.2", form.txt_ip.Text)
        End Using
        ' An emptied field keeps Appliquer from saving, though a filled field was validated after
        ' it; the timer closes the error message.
        Using form As New frmMain, closer As New Timer
            CallPrivate(form, "getSettings")
            form.txt_ip.Text = ""
            ' The emptied IP is validated first and a filled field after it, to show that a later
            ' valid field does not clear the earlier failure.
            CallPrivate(form, "txt_ip_Validating", form.txt_ip, New ComponentModel.CancelEventArgs)
            CallPrivate(form, "txt_user_root_Validating", form.txt_user_root, New ComponentModel.CancelEventArgs)
            ' Closes the most recently opened form, which is expected to be the error message from
            ' btn_appliquer_Click; the message's modal loop keeps this timer ticking.
            AddHandler closer.Tick, Sub() Application.OpenForms(Application.OpenForms.Count - 1).Close()
            closer.Interval = 500
            closer.Start()
            CallPrivate(form, "btn_appliquer_Click", form.btn_appliquer, EventArgs.Empty)
            ' Appliquer staying enabled is what shows that nothing was saved.
            Assert.True(form.btn_appliquer.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub TheCheckTimerFollowsTheIntervalField()
        Using form As New frmMain
            form.nud_interval.Value = 7
            ' A field value of 7 minutes gives 7 × 60000 = 420000 ms on the timer.
            Assert.Equal(7 * 60000, DirectCast(GetPrivate(form, "pingTimer"), Timer).Interval)
        End Using
    End Sub

    <Fact>
    Public Sub TestShowsAPopupOnlyWhenPopupsAreOn()
        Using form As New frmMain
            form.Show()
            form.chk_sound_connexion_internet.Checked = False
            Dim before As Integer = Application.OpenForms.Count
            form.chk_popup_connexion_internet.Checked = False
            CallPrivate(form, "btn_test_Click", form.btn_test, EventArgs.Empty)
            ' With popups off the open-form count is unchanged; with them on, exactly one more
            ' form is open.
            Assert.Equal(before, Application.OpenForms.Count)
            form.chk_popup_connexion_internet.Checked = True
            CallPrivate(form, "btn_test_Click", form.btn_test, EventArgs.Empty)
            Assert.Equal(before + 1, Application.OpenForms.Count)
            Application.OpenForms(before).Close()
        End Using
    End Sub

    <Fact>
    Public Sub AsManyFailedRebootsInARowAsSetStopTheWatch()
        Using form As New frmMain, closer As New Timer
            form.nud_telnetechecs.Value = 2
            ' False, True, False: the success in between breaks the run, so only one failure is in
            ' a row and menu_demarrer is expected to stay disabled.
            CallPrivate(form, "OnEndReboot", False)
            CallPrivate(form, "OnEndReboot", True)
            CallPrivate(form, "OnEndReboot", False)
            Assert.False(form.menu_demarrer.Enabled)
            ' The second failure in a row shows a message; the timer ticks inside its loop and closes it.
            AddHandler closer.Tick, Sub() Application.OpenForms(Application.OpenForms.Count - 1).Close()
            closer.Interval = 500
            closer.Start()
            ' This is the second failure in a row, matching the limit of 2 set above, so
            ' menu_demarrer is enabled again and the tray shows StopIcon.
            CallPrivate(form, "OnEndReboot", False)
            Assert.True(form.menu_demarrer.Enabled)
            Assert.Same(GetPrivate(form, "StopIcon"), form.TrayIcon.Icon)
        End Using
    End Sub

    <Fact>
    Public Sub ConfigurerReachesAnAnsweringLiveBox()
        Using form As New frmMain
            form.txt_ip.Text = "127.0.0.1"
            Assert.True(CallPrivate(form, "checkLiveBoxConnexion"))
        End Using
    End Sub

    <Fact>
    Public Sub TheAboutBoxShowsTheVersion()
        Using about As New frmApropos
            about.Show()
            Assert.StartsWith("Version : ", about.lbl_version.Text)
            ' The build's version parses, as CheckVersion needs it to.
            Assert.Equal(New Version(1, 0, 0), New Version(about.lbl_version.Text.Substring(10)))
        End Using
    End Sub

End Class
