Imports System.IO
Imports System.Text
Imports Email

''' <summary>
''' Each test fills a FrmEmail and clicks Send while Repondre answers every message box Yes, then
''' reads through Recus what the local SMTP server stored and checks its headers.
''' </summary>
Public Class EnvoiTests

    ' Ouvre FrmEmail avec l'expéditeur, le fournisseur (son rang dans la liste SMTP) et les destinataires donnés.
    Private Shared Function Preparer(expediteur As String, fournisseur As Integer, destinataires As String) As FrmEmail
        ' The form is shown first so that its load runs before these values are written; a new
        ' form restores the saved sender and provider on load, and the test values must overwrite
        ' them.
        Dim fenetre As New FrmEmail
        fenetre.Show()
        fenetre.Controls("txtFrom").Text = expediteur
        CType(fenetre.Controls("cbSMS"), ComboBox).SelectedIndex = fournisseur
        fenetre.Controls("txtListeTo").Text = destinataires
        Return fenetre
    End Function

    Private Shared Function Entete(message As String, nom As String) As String
        Return message.Split({vbLf}, StringSplitOptions.None).First(Function(l) l.StartsWith(nom & ": ")).Substring(nom.Length + 2)
    End Function

    <Fact>
    Public Sub Envoyer_un_message_par_destinataire_et_le_numero_a_la_passerelle()
        Const corps = "Salut, ça va? Élève à l'école."
        ' Addresses are separated by semicolons, and the trailing semicolon adds no recipient;
        ' provider 0 turns the bare number into an address at its text gateway.
        Using fenetre = Preparer("moi@exemple.ca", 0, "ami@exemple.ca;5145551234;")
            fenetre.Controls("txtObjet").Text = "Bonjour"
            fenetre.Controls("txtCorps").Text = corps
            fenetre.Controls("txtListCc").Text = "copie@exemple.ca;"
            ' One success box appears per To recipient, so two recipients give two boxes.
            Assert.Equal({"Envoi réussi.", "Envoi réussi."}, Repondre(Sub() Cliquer(fenetre, "btnEnvoyer")))
        End Using
        ' The dictionary is keyed by the To header, so each recipient must get a separate message,
        ' or ToDictionary throws on the repeated key.
        Dim messages = Recus().ToDictionary(Function(m) Entete(m, "To"))
        Assert.Equal({"5145551234@txt.bell.ca", "ami@exemple.ca"}, messages.Keys.OrderBy(Function(a) a))
        ' La copie part une fois, avec le premier message.
        Assert.Equal("copie@exemple.ca", Entete(messages("ami@exemple.ca"), "Cc"))
        ' X-RcptTo holds the envelope recipients, which shows the Cc address was delivered only
        ' with the first message.
        Assert.Equal("ami@exemple.ca, copie@exemple.ca", Entete(messages("ami@exemple.ca"), "X-RcptTo"))
        Assert.Equal("5145551234@txt.bell.ca", Entete(messages("5145551234@txt.bell.ca"), "X-RcptTo"))
        For Each message In messages.Values
            Assert.Equal("moi@exemple.ca", Entete(message, "From"))
            Assert.Equal("Envoi de:  moi@exemple.ca Bonjour", Entete(message, "Subject"))
            ' ESMTPS in the Received trace shows the session switched to TLS before the message
            ' was sent.
            Assert.Equal("by localhost with ESMTPS", Entete(message, "Received"))
            Assert.Equal("base64", Entete(message, "Content-Transfer-Encoding"))
            ' The body starts at the blank line after the headers; the base64 decoder skips the
            ' leading line feeds, and decoding as UTF-8 checks that the accented characters
            ' survive.
            Assert.Equal(corps, Encoding.UTF8.GetString(Convert.FromBase64String(message.Substring(message.IndexOf(vbLf & vbLf)))))
        Next
        ' GMAIL : port 587 avec STARTTLS.
        Using fenetre = Preparer("moi@exemple.ca", 3, "ami@exemple.ca")
            Assert.Equal({"Envoi réussi."}, Repondre(Sub() Cliquer(fenetre, "btnEnvoyer")))
        End Using
        Assert.Equal("by localhost with ESMTPS", Entete(Recus().Single(), "Received"))
    End Sub

    <Fact>
    Public Sub Joindre_ajoute_le_fichier_choisi_au_message()
        Dim fichier = Path.Combine(Path.GetTempPath(), "piece.txt")
        File.WriteAllText(fichier, "contenu joint")
        Using fenetre = Preparer("moi@exemple.ca", 0, "ami@exemple.ca;autre@exemple.ca")
            Repondre(Sub() Cliquer(fenetre, "btnJoindre"), fichier)
            ' The attachment box shows only the file name, followed by a separator semicolon.
            Assert.Equal("piece.txt;", fenetre.Controls("txtPiècesJointes").Text)
            Assert.Equal({"Envoi réussi.", "Envoi réussi."}, Repondre(Sub() Cliquer(fenetre, "btnEnvoyer")))
        End Using
        ' Chaque destinataire reçoit le fichier entier.
        For Each message In Recus()
            Assert.Contains("content-disposition: attachment; filename=piece.txt", message)
            ' The whole file content, base64-encoded, must appear in every recipient's message.
            Assert.Contains(Convert.ToBase64String(File.ReadAllBytes(fichier)), message)
        Next
    End Sub

    <Fact>
    Public Sub Erreurs_d_envoi_montrees_sans_rien_envoyer_et_oubliees_au_renvoi()
        ' A malformed sender is rejected with one box, before any connection is made.
        Using fenetre = Preparer("pas une adresse", 0, "ami@exemple.ca")
            Assert.Equal({"L'adresse de l'expéditeur est invalide."}, Repondre(Sub() Cliquer(fenetre, "btnEnvoyer")))
        End Using
        Using fenetre = Preparer("moi@exemple.ca", 0, "")
            ' An empty To list yields a single error box whose text names the 'addresses'
            ' parameter.
            Assert.Contains("'addresses'", Repondre(Sub() Cliquer(fenetre, "btnEnvoyer")).Single())
        End Using
        Using fenetre = Preparer("moi@exemple.ca", -1, "ancien@exemple.ca")
            ' With no provider selected (index -1) the send fails, and the empty Recus confirms
            ' nothing reached the server.
            Assert.Equal({"Échec de l'envoi, vérifiez le serveur d'envoi."}, Repondre(Sub() Cliquer(fenetre, "btnEnvoyer")))
            Assert.Empty(Recus())
            ' Après l'échec, le renvoi ne va qu'au destinataire de maintenant.
            CType(fenetre.Controls("cbSMS"), ComboBox).SelectedIndex = 0
            fenetre.Controls("txtListeTo").Text = "nouveau@exemple.ca"
            ' After the failure, the resend's envelope and Reply-To hold only the current
            ' recipient, so no address from the failed attempt remains.
            Assert.Equal({"Envoi réussi."}, Repondre(Sub() Cliquer(fenetre, "btnEnvoyer")))
        End Using
        Dim recu = Recus().Single()
        Assert.Equal("nouveau@exemple.ca", Entete(recu, "X-RcptTo"))
        Assert.Equal("nouveau@exemple.ca", Entete(recu, "Reply-To"))
    End Sub
End Class
