<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEmail
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmEmail))
        Me.txtFrom = New System.Windows.Forms.TextBox()
        Me.txtListCc = New System.Windows.Forms.TextBox()
        Me.txtListeTo = New System.Windows.Forms.TextBox()
        Me.txtCorps = New System.Windows.Forms.TextBox()
        Me.btnCc = New System.Windows.Forms.Button()
        Me.btnTo = New System.Windows.Forms.Button()
        Me.txtObjet = New System.Windows.Forms.TextBox()
        Me.lblObjet = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.lblServeur = New System.Windows.Forms.Label()
        Me.btnEnvoyer = New System.Windows.Forms.Button()
        Me.cbxTo = New System.Windows.Forms.ComboBox()
        Me.cbxCc = New System.Windows.Forms.ComboBox()
        Me.btnQuitter = New System.Windows.Forms.Button()
        Me.lblFrom = New System.Windows.Forms.Label()
        Me.btnJoindre = New System.Windows.Forms.Button()
        Me.txtPiècesJointes = New System.Windows.Forms.TextBox()
        Me.btnAjouteContact = New System.Windows.Forms.Button()
        Me.btnSupprimeContacts = New System.Windows.Forms.Button()
        Me.ofd = New System.Windows.Forms.OpenFileDialog()
        Me.cbSMS = New System.Windows.Forms.ComboBox()
        Me.btnAPropos = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtFrom
        '
        Me.txtFrom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFrom.Location = New System.Drawing.Point(102, 8)
        Me.txtFrom.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFrom.MaxLength = 100
        Me.txtFrom.Name = "txtFrom"
        Me.txtFrom.Size = New System.Drawing.Size(218, 22)
        Me.txtFrom.TabIndex = 1
        Me.txtFrom.TabStop = False
        Me.txtFrom.Text = "expediteur@courriel.example"
        '
        'txtListCc
        '
        Me.txtListCc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtListCc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtListCc.Location = New System.Drawing.Point(397, 99)
        Me.txtListCc.Margin = New System.Windows.Forms.Padding(4)
        Me.txtListCc.Multiline = True
        Me.txtListCc.Name = "txtListCc"
        Me.txtListCc.Size = New System.Drawing.Size(455, 54)
        Me.txtListCc.TabIndex = 6
        Me.txtListCc.TabStop = False
        '
        'txtListeTo
        '
        Me.txtListeTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtListeTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtListeTo.Location = New System.Drawing.Point(397, 38)
        Me.txtListeTo.Margin = New System.Windows.Forms.Padding(4)
        Me.txtListeTo.Multiline = True
        Me.txtListeTo.Name = "txtListeTo"
        Me.txtListeTo.Size = New System.Drawing.Size(455, 54)
        Me.txtListeTo.TabIndex = 9
        '
        'txtCorps
        '
        Me.txtCorps.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCorps.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCorps.Location = New System.Drawing.Point(15, 404)
        Me.txtCorps.Margin = New System.Windows.Forms.Padding(4)
        Me.txtCorps.Multiline = True
        Me.txtCorps.Name = "txtCorps"
        Me.txtCorps.Size = New System.Drawing.Size(837, 108)
        Me.txtCorps.TabIndex = 15
        '
        'btnCc
        '
        Me.btnCc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCc.Location = New System.Drawing.Point(15, 99)
        Me.btnCc.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCc.Name = "btnCc"
        Me.btnCc.Size = New System.Drawing.Size(136, 54)
        Me.btnCc.TabIndex = 4
        Me.btnCc.TabStop = False
        Me.btnCc.Text = "Cc"
        Me.btnCc.UseVisualStyleBackColor = True
        '
        'btnTo
        '
        Me.btnTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTo.Location = New System.Drawing.Point(15, 38)
        Me.btnTo.Margin = New System.Windows.Forms.Padding(4)
        Me.btnTo.Name = "btnTo"
        Me.btnTo.Size = New System.Drawing.Size(136, 54)
        Me.btnTo.TabIndex = 7
        Me.btnTo.TabStop = False
        Me.btnTo.Text = "Destinataire (s):"
        Me.btnTo.UseVisualStyleBackColor = True
        '
        'txtObjet
        '
        Me.txtObjet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtObjet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtObjet.Location = New System.Drawing.Point(156, 282)
        Me.txtObjet.Margin = New System.Windows.Forms.Padding(4)
        Me.txtObjet.Multiline = True
        Me.txtObjet.Name = "txtObjet"
        Me.txtObjet.Size = New System.Drawing.Size(696, 54)
        Me.txtObjet.TabIndex = 12
        '
        'lblObjet
        '
        Me.lblObjet.AutoSize = True
        Me.lblObjet.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblObjet.Location = New System.Drawing.Point(92, 282)
        Me.lblObjet.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblObjet.Name = "lblObjet"
        Me.lblObjet.Size = New System.Drawing.Size(55, 24)
        Me.lblObjet.TabIndex = 9
        Me.lblObjet.Text = "Objet"
        '
        'txtPassword
        '
        Me.txtPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.Location = New System.Drawing.Point(437, 8)
        Me.txtPassword.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(176, 22)
        Me.txtPassword.TabIndex = 2
        Me.txtPassword.TabStop = False
        Me.txtPassword.UseSystemPasswordChar = True
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPassword.Location = New System.Drawing.Point(332, 12)
        Me.lblPassword.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(93, 16)
        Me.lblPassword.TabIndex = 11
        Me.lblPassword.Text = "Mot de passe:"
        '
        'lblServeur
        '
        Me.lblServeur.AutoSize = True
        Me.lblServeur.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServeur.Location = New System.Drawing.Point(625, 12)
        Me.lblServeur.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblServeur.Name = "lblServeur"
        Me.lblServeur.Size = New System.Drawing.Size(46, 16)
        Me.lblServeur.TabIndex = 12
        Me.lblServeur.Text = "SMTP"
        '
        'btnEnvoyer
        '
        Me.btnEnvoyer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEnvoyer.Location = New System.Drawing.Point(15, 343)
        Me.btnEnvoyer.Margin = New System.Windows.Forms.Padding(4)
        Me.btnEnvoyer.Name = "btnEnvoyer"
        Me.btnEnvoyer.Size = New System.Drawing.Size(238, 54)
        Me.btnEnvoyer.TabIndex = 14
        Me.btnEnvoyer.TabStop = False
        Me.btnEnvoyer.Text = "Envoyer"
        Me.btnEnvoyer.UseVisualStyleBackColor = True
        '
        'cbxTo
        '
        Me.cbxTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxTo.FormattingEnabled = True
        Me.cbxTo.Location = New System.Drawing.Point(158, 38)
        Me.cbxTo.Margin = New System.Windows.Forms.Padding(4)
        Me.cbxTo.Name = "cbxTo"
        Me.cbxTo.Size = New System.Drawing.Size(229, 24)
        Me.cbxTo.TabIndex = 8
        Me.cbxTo.TabStop = False
        '
        'cbxCc
        '
        Me.cbxCc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxCc.FormattingEnabled = True
        Me.cbxCc.Location = New System.Drawing.Point(158, 99)
        Me.cbxCc.Margin = New System.Windows.Forms.Padding(4)
        Me.cbxCc.Name = "cbxCc"
        Me.cbxCc.Size = New System.Drawing.Size(229, 24)
        Me.cbxCc.TabIndex = 5
        Me.cbxCc.TabStop = False
        '
        'btnQuitter
        '
        Me.btnQuitter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnQuitter.Location = New System.Drawing.Point(614, 343)
        Me.btnQuitter.Margin = New System.Windows.Forms.Padding(4)
        Me.btnQuitter.Name = "btnQuitter"
        Me.btnQuitter.Size = New System.Drawing.Size(238, 54)
        Me.btnQuitter.TabIndex = 14
        Me.btnQuitter.TabStop = False
        Me.btnQuitter.Text = "Quitter et fermer"
        Me.btnQuitter.UseVisualStyleBackColor = True
        '
        'lblFrom
        '
        Me.lblFrom.AutoSize = True
        Me.lblFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFrom.Location = New System.Drawing.Point(15, 12)
        Me.lblFrom.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Size = New System.Drawing.Size(75, 16)
        Me.lblFrom.TabIndex = 15
        Me.lblFrom.Text = "Expéditeur:"
        '
        'btnJoindre
        '
        Me.btnJoindre.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnJoindre.Location = New System.Drawing.Point(15, 221)
        Me.btnJoindre.Margin = New System.Windows.Forms.Padding(4)
        Me.btnJoindre.Name = "btnJoindre"
        Me.btnJoindre.Size = New System.Drawing.Size(136, 54)
        Me.btnJoindre.TabIndex = 13
        Me.btnJoindre.TabStop = False
        Me.btnJoindre.Text = "Joindre"
        Me.btnJoindre.UseVisualStyleBackColor = True
        '
        'txtPiècesJointes
        '
        Me.txtPiècesJointes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPiècesJointes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPiècesJointes.Location = New System.Drawing.Point(156, 221)
        Me.txtPiècesJointes.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPiècesJointes.Multiline = True
        Me.txtPiècesJointes.Name = "txtPiècesJointes"
        Me.txtPiècesJointes.Size = New System.Drawing.Size(696, 54)
        Me.txtPiècesJointes.TabIndex = 17
        Me.txtPiècesJointes.TabStop = False
        '
        'btnAjouteContact
        '
        Me.btnAjouteContact.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAjouteContact.Location = New System.Drawing.Point(158, 160)
        Me.btnAjouteContact.Margin = New System.Windows.Forms.Padding(4)
        Me.btnAjouteContact.Name = "btnAjouteContact"
        Me.btnAjouteContact.Size = New System.Drawing.Size(232, 54)
        Me.btnAjouteContact.TabIndex = 10
        Me.btnAjouteContact.TabStop = False
        Me.btnAjouteContact.Text = "Ajouter le contact à votre liste"
        Me.btnAjouteContact.UseVisualStyleBackColor = True
        '
        'btnSupprimeContacts
        '
        Me.btnSupprimeContacts.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSupprimeContacts.Location = New System.Drawing.Point(389, 160)
        Me.btnSupprimeContacts.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSupprimeContacts.Name = "btnSupprimeContacts"
        Me.btnSupprimeContacts.Size = New System.Drawing.Size(232, 54)
        Me.btnSupprimeContacts.TabIndex = 11
        Me.btnSupprimeContacts.TabStop = False
        Me.btnSupprimeContacts.Text = "Supprimer les contacts"
        Me.btnSupprimeContacts.UseVisualStyleBackColor = True
        '
        'ofd
        '
        Me.ofd.Multiselect = True
        '
        'cbSMS
        '
        Me.cbSMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSMS.FormattingEnabled = True
        Me.cbSMS.Items.AddRange(New Object() {"BELL", "COGECO", "FIDO", "GMAIL", "KODOO", "LIVEMAIL", "ROGERS", "TELUS", "VIDEOTRON", "VIRGIN"})
        Me.cbSMS.Location = New System.Drawing.Point(686, 7)
        Me.cbSMS.Margin = New System.Windows.Forms.Padding(4)
        Me.cbSMS.Name = "cbSMS"
        Me.cbSMS.Size = New System.Drawing.Size(166, 24)
        Me.cbSMS.TabIndex = 296
        Me.cbSMS.TabStop = False
        '
        'btnAPropos
        '
        Me.btnAPropos.Location = New System.Drawing.Point(620, 160)
        Me.btnAPropos.Name = "btnAPropos"
        Me.btnAPropos.Size = New System.Drawing.Size(232, 54)
        Me.btnAPropos.TabIndex = 297
        Me.btnAPropos.Text = "À propos"
        Me.btnAPropos.UseVisualStyleBackColor = True
        '
        'FrmEmail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(864, 524)
        Me.Controls.Add(Me.btnAPropos)
        Me.Controls.Add(Me.cbSMS)
        Me.Controls.Add(Me.btnSupprimeContacts)
        Me.Controls.Add(Me.btnAjouteContact)
        Me.Controls.Add(Me.txtPiècesJointes)
        Me.Controls.Add(Me.btnJoindre)
        Me.Controls.Add(Me.lblFrom)
        Me.Controls.Add(Me.btnQuitter)
        Me.Controls.Add(Me.cbxCc)
        Me.Controls.Add(Me.cbxTo)
        Me.Controls.Add(Me.btnEnvoyer)
        Me.Controls.Add(Me.lblServeur)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.lblObjet)
        Me.Controls.Add(Me.txtObjet)
        Me.Controls.Add(Me.btnTo)
        Me.Controls.Add(Me.btnCc)
        Me.Controls.Add(Me.txtCorps)
        Me.Controls.Add(Me.txtListeTo)
        Me.Controls.Add(Me.txtListCc)
        Me.Controls.Add(Me.txtFrom)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FrmEmail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Envoi de textos et de courriels"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtFrom As System.Windows.Forms.TextBox
    Friend WithEvents txtListCc As System.Windows.Forms.TextBox
    Friend WithEvents txtListeTo As System.Windows.Forms.TextBox
    Friend WithEvents txtCorps As System.Windows.Forms.TextBox
    Friend WithEvents btnCc As System.Windows.Forms.Button
    Friend WithEvents btnTo As System.Windows.Forms.Button
    Friend WithEvents txtObjet As System.Windows.Forms.TextBox
    Friend WithEvents lblObjet As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents lblServeur As System.Windows.Forms.Label
    Friend WithEvents btnEnvoyer As System.Windows.Forms.Button
    Friend WithEvents cbxTo As System.Windows.Forms.ComboBox
    Friend WithEvents cbxCc As System.Windows.Forms.ComboBox
    Friend WithEvents btnQuitter As System.Windows.Forms.Button
    Friend WithEvents lblFrom As System.Windows.Forms.Label
    Friend WithEvents btnJoindre As System.Windows.Forms.Button
    Friend WithEvents txtPiècesJointes As System.Windows.Forms.TextBox
    Friend WithEvents btnAjouteContact As System.Windows.Forms.Button
    Friend WithEvents btnSupprimeContacts As System.Windows.Forms.Button
    Friend WithEvents ofd As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cbSMS As System.Windows.Forms.ComboBox
    Friend WithEvents btnAPropos As System.Windows.Forms.Button

End Class
