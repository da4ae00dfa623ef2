Imports System.Net.Mail
Imports System.Net
Imports System.IO

Public Class FrmEmail
    ''' <summary>
    ''' Shared by the attach, send and close handlers: files attached here stay on this one message
    ''' for every later send until the form closes, and its recipient lists are rebuilt on each
    ''' send.
    ''' </summary>
    Dim monMessage As New MailMessage()
    Dim monClient As New SmtpClient()
    ''' <summary>
    ''' Suffix appended to all-digit recipients. It holds this value only until a send picks one
    ''' from the provider list.
    ''' </summary>
    Dim fournisseurSMS As String = "@msg.telus.com"

    ''' <summary>
    ''' The saved sender list is positional: item 0 is the sender address and item 1 is the provider
    ''' text restored into the provider box. Saved contacts fill both the To and Cc pickers.
    ''' </summary>
    Private Sub FrmEmail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim acc As String = Nothing

        If My.MySettings.Default.expeditor IsNot Nothing Then
            If My.MySettings.Default.expeditor.Count > 0 Then acc = My.MySettings.Default.expeditor(0)
            If My.MySettings.Default.expeditor.Count > 1 Then cbSMS.Text = My.MySettings.Default.expeditor(1)
        Else
            ' The empty collection lets the later Count checks and Add calls in the sender and
            ' provider handlers work on a first run. It is not saved here.
            My.MySettings.Default.expeditor = New System.Collections.Specialized.StringCollection
        End If

        txtFrom.Text = acc

        If My.MySettings.Default.address IsNot Nothing Then
            For Each textAddress As String In My.MySettings.Default.address
                cbxTo.Items.Add(textAddress)
                cbxCc.Items.Add(textAddress)
            Next
        Else
            ' Saved at once so that later adds from the contact button go into a collection that
            ' already exists in the stored settings.
            My.MySettings.Default.address = New System.Collections.Specialized.StringCollection
            My.MySettings.Default.Save()
        End If
    End Sub

    Private Sub btnEnvoyer_Click(sender As Object, e As EventArgs) Handles btnEnvoyer.Click
        Try
            ' Si destinataire se termine avec un ";" , on le retire
            If txtListeTo.Text.EndsWith(";") Then txtListeTo.Text = txtListeTo.Text.TrimEnd(";")

            ' With the trailing separator removed, "a;b;" splits into {"a","b"} rather than
            ' leaving an empty last entry.
            Dim listeDestinataire() As String = Me.txtListeTo.Text.Split(";"c)

            ' Defaults for most providers. Only indexes 3 and 5 switch the port to 587.
            monClient.Port = 25
            monClient.EnableSsl = True

            ' With nothing selected, SelectedIndex is -1 and the Else branch supplies the host and
            ' suffix.
            Select Case cbSMS.SelectedIndex
                Case Is = 0
                    monClient.Host = "smtp.bell.ca"
                    fournisseurSMS = "@txt.bell.ca "
                Case Is = 1
                    monClient.Host = "smtp.cgocable.ca"
                    fournisseurSMS = "@msg.telus.com"
                Case Is = 2
                    monClient.Host = "smtp.fido.ca"
                    fournisseurSMS = "@fido.ca"
                Case Is = 3
                    ' Compte Gmail, Live, Hotmail, doivent utiliser le port 587.
                    monClient.Port = 587
                    monClient.EnableSsl = True
                    monClient.Host = "smtp.gmail.com"
                    fournisseurSMS = "@msg.telus.com"
                Case Is = 4
                    monClient.Host = "smtp.koodomobile.com"
                    fournisseurSMS = "@msg.koodomobile.com"
                Case Is = 5
                    monClient.Port = 587
                    monClient.EnableSsl = True
                    monClient.Host = "smtp.live.com"
                    fournisseurSMS = "@msg.telus.com"
                Case Is = 6
                    monClient.Host = "smtp.rogers.com"
                    fournisseurSMS = "@pcs.rogers.com"
                Case Is = 7
                    monClient.Host = "smtp.globetrotter.net"
                    fournisseurSMS = "@msg.telus.com"
                Case Is = 8
                    monClient.Host = "smtp.videotron.ca"
                    fournisseurSMS = "@pcs.rogers.com"
                Case Is = 9
                    monClient.Host = "smtp.vmobile.ca"
                    fournisseurSMS = "@vmobile.ca"
                Case Else
                    monClient.Host = "smtp.fournisseur.example"
                    fournisseurSMS = "@msg.telus.com"
            End Select

            monClient.UseDefaultCredentials = False
            ' The sender address doubles as the login name for the selected server.
            monClient.Credentials = New NetworkCredential(Me.txtFrom.Text, Me.txtPassword.Text)
            Try
                ' The MailAddress constructor throws on a malformed address. The handler then
                ' warns and returns before anything is sent.
                monMessage.From = New MailAddress(Me.txtFrom.Text)
            Catch ex As Exception
                MessageBox.Show("L'adresse de l'expéditeur est invalide.")
                Return
            End Try

            monMessage.BodyEncoding = System.Text.Encoding.UTF8
            monMessage.Body = Me.txtCorps.Text
            ' The message object is reused between clicks, so copies left from an earlier send
            ' must go first.
            monMessage.CC.Clear()
            For Each adresse As String In Me.txtListCc.Text.Split({";"c}, StringSplitOptions.RemoveEmptyEntries)
                If IsNumeric(adresse) Then adresse = adresse & fournisseurSMS
                monMessage.CC.Add(adresse)
            Next

            ' Each recipient gets a separate send with only their address in To and ReplyTo. The
            ' copies are cleared after the first send, so only the first message carries them.
            For Each adresse As String In listeDestinataire
                If IsNumeric(adresse) Then adresse = adresse & fournisseurSMS
                monMessage.To.Add(adresse)
                monMessage.ReplyToList.Add(adresse)
                monMessage.Subject = "Envoi de:  " & Me.txtFrom.Text & " " & Me.txtObjet.Text
                Try
                    For Each pieceJointe As Attachment In monMessage.Attachments
                        ' Send reads each attachment stream to its end. Rewinding lets the same
                        ' attachments go out again to the next recipient or on a later click.
                        pieceJointe.ContentStream.Position = 0
                    Next
                    monClient.Send(monMessage)
                Catch ex As Exception
                    ' A failure clears the per-recipient lists and stops the loop, so later
                    ' recipients are not tried.
                    monMessage.To.Clear()
                    monMessage.ReplyToList.Clear()
                    MessageBox.Show("Échec de l'envoi, vérifiez le serveur d'envoi.", "Attention!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return
                End Try
                monMessage.To.Clear()
                monMessage.ReplyToList.Clear()
                monMessage.CC.Clear()
                ' One confirmation appears for each recipient sent.
                MessageBox.Show("Envoi réussi.", "Information!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Next
        Catch ex As Exception
            ' Catches errors outside the inner handlers, such as an invalid address rejected by
            ' To.Add or CC.Add.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Each field's whole text is stored as one contact, including any separators. The pickers are
    ''' filled only on load, so new contacts show up there the next time the form opens.
    ''' </summary>
    Private Sub btnAjouteContact_Click(sender As Object, e As EventArgs) Handles btnAjouteContact.Click
        If txtListCc.Text <> "" Then
            If MessageBox.Show("Ajouter le contact " & txtListCc.Text, Application.ProductName, MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                My.MySettings.Default.address.Add(txtListCc.Text)
                My.MySettings.Default.Save()
            End If
        End If
        If txtListeTo.Text <> "" Then
            If MessageBox.Show("Ajouter le contact " & txtListeTo.Text, Application.ProductName, MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                My.MySettings.Default.address.Add(txtListeTo.Text)
                My.MySettings.Default.Save()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears both the stored list and the two pickers so they stay in step.
    ''' </summary>
    Private Sub btnSupprimeContacts_Click(sender As Object, e As EventArgs) Handles btnSupprimeContacts.Click
        If MessageBox.Show("Vous voulez supprimer tous les contacts?", Application.ProductName, MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
            My.MySettings.Default.address.Clear()
            My.MySettings.Default.Save()
            cbxCc.Items.Clear()
            cbxTo.Items.Clear()
            MessageBox.Show("Les contacts ont été supprimés")
        End If
    End Sub

    ''' <summary>
    ''' Opens the saved-contact list. Picking an entry then fires the selection handler below.
    ''' </summary>
    Private Sub btnCc_Click(sender As Object, e As EventArgs) Handles btnCc.Click
        cbxCc.DroppedDown = True
    End Sub

    Private Sub btnTo_Click(sender As Object, e As EventArgs) Handles btnTo.Click
        cbxTo.DroppedDown = True
    End Sub

    ''' <summary>
    ''' Each chosen file is attached to the shared message at once. Only its name is shown, with ";"
    ''' separators. Nothing removes an attachment before the form closes.
    ''' </summary>
    Private Sub btnJoindre_Click(sender As Object, e As EventArgs) Handles btnJoindre.Click
        If ofd.ShowDialog = DialogResult.OK Then
            For Each fichierJoint As String In ofd.FileNames
                txtPiècesJointes.Text &= New FileInfo(fichierJoint).Name & ";"
                monMessage.Attachments.Add(New Attachment(fichierJoint))
            Next
        End If
    End Sub

    Private Sub btnQuitter_Click(sender As Object, e As EventArgs) Handles btnQuitter.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Disposing the message releases the attachments and the file streams they hold open.
    ''' </summary>
    Private Sub FrmEmail_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        monMessage.Dispose()
    End Sub

    Private Sub cbxCc_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxCc.SelectedIndexChanged
        ' Appends the picked contact plus ";", so picking "a@x" and then "b@y" gives "a@x;b@y;".
        ' The send handler later trims the trailing separator.
        If cbxCc.Text IsNot String.Empty Then txtListCc.Text &= cbxCc.Text & ";"
    End Sub

    Private Sub cbxTo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxTo.SelectedIndexChanged
        If cbxTo.Text IsNot String.Empty Then txtListeTo.Text &= cbxTo.Text & ";"
    End Sub

    Private Sub txtFrom_Leave(sender As Object, e As EventArgs) Handles txtFrom.Leave
        ' Creates item 0 when the list is empty, so the indexed assignment below has a slot to
        ' write to.
        If My.MySettings.Default.expeditor.Count = 0 Then My.MySettings.Default.expeditor.Add(txtFrom.Text)
        My.MySettings.Default.expeditor(0) = txtFrom.Text
        My.MySettings.Default.Save()
    End Sub

    Private Sub cbSMS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbSMS.SelectedIndexChanged
        ' Pads the list up to two items, filling slot 0 with the sender if needed, so that item 1
        ' can hold the provider text.
        If My.MySettings.Default.expeditor.Count = 0 Then My.MySettings.Default.expeditor.Add(txtFrom.Text)
        If My.MySettings.Default.expeditor.Count = 1 Then My.MySettings.Default.expeditor.Add(cbSMS.Text)
        My.MySettings.Default.expeditor(1) = cbSMS.Text
        My.MySettings.Default.Save()
    End Sub

    Private Sub btnAPropos_Click(sender As Object, e As EventArgs) Handles btnAPropos.Click
        AboutBox1.Show()
    End Sub
End Class
