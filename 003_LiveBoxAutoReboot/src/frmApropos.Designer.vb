<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmApropos
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lbl_auteur As System.Windows.Forms.Label
    Friend WithEvents btn_ok As System.Windows.Forms.Button
    Friend WithEvents lbl_version As System.Windows.Forms.Label
    Friend WithEvents lbl_freeware As System.Windows.Forms.Label
    Friend WithEvents lkl_site As System.Windows.Forms.LinkLabel

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbl_auteur = New System.Windows.Forms.Label
        Me.btn_ok = New System.Windows.Forms.Button
        Me.lbl_version = New System.Windows.Forms.Label
        Me.lbl_freeware = New System.Windows.Forms.Label
        Me.lkl_site = New System.Windows.Forms.LinkLabel
        Me.SuspendLayout()
        '
        'lbl_auteur
        '
        Me.lbl_auteur.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lbl_auteur.Location = New System.Drawing.Point(8, 8)
        Me.lbl_auteur.Name = "lbl_auteur"
        Me.lbl_auteur.Size = New System.Drawing.Size(152, 16)
        Me.lbl_auteur.TabIndex = 0
        Me.lbl_auteur.Text = "lbl_auteur"
        '
        'btn_ok
        '
        Me.btn_ok.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btn_ok.Location = New System.Drawing.Point(120, 104)
        Me.btn_ok.Name = "btn_ok"
        Me.btn_ok.TabIndex = 1
        Me.btn_ok.Text = "OK"
        '
        'lbl_version
        '
        Me.lbl_version.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lbl_version.Location = New System.Drawing.Point(8, 32)
        Me.lbl_version.Name = "lbl_version"
        Me.lbl_version.Size = New System.Drawing.Size(152, 16)
        Me.lbl_version.TabIndex = 2
        Me.lbl_version.Text = "lbl_version"
        '
        'lbl_freeware
        '
        Me.lbl_freeware.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lbl_freeware.Location = New System.Drawing.Point(8, 56)
        Me.lbl_freeware.Name = "lbl_freeware"
        Me.lbl_freeware.Size = New System.Drawing.Size(152, 16)
        Me.lbl_freeware.TabIndex = 3
        Me.lbl_freeware.Text = "Freeware"
        '
        'lkl_site
        '
        Me.lkl_site.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lkl_site.Location = New System.Drawing.Point(8, 80)
        Me.lkl_site.Name = "lkl_site"
        Me.lkl_site.Size = New System.Drawing.Size(128, 23)
        Me.lkl_site.TabIndex = 4
        Me.lkl_site.TabStop = True
        Me.lkl_site.Text = "www.jalteren.com"
        '
        'frmApropos
        '
        Me.AcceptButton = Me.btn_ok
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(210, 138)
        Me.Controls.Add(Me.lkl_site)
        Me.Controls.Add(Me.lbl_freeware)
        Me.Controls.Add(Me.lbl_version)
        Me.Controls.Add(Me.btn_ok)
        Me.Controls.Add(Me.lbl_auteur)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmApropos"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LiveBox AutoReboot"
        Me.ResumeLayout(False)

    End Sub

End Class
