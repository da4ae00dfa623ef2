Imports System.IO
Imports Email

''' <summary>
''' Opens real forms and checks start-up, the about box, the contact lists and the saved sender and
''' provider; saved values reach later forms through user.config under XDG_DATA_HOME.
''' </summary>
Public Class FrmEmailTests

    <Fact>
    Public Sub Demarrage_montre_FrmEmail_et_Quitter_le_ferme()
        Dim titre As String = Nothing
        ' Invoking the entry point blocks in the message loop until the main form closes, so this
        ' timer polls for the form, stops itself so it acts only once, and clicks Quit, which ends
        ' the loop.
        Using minuterie As New Timer With {.Interval = 200}
            AddHandler minuterie.Tick,
                Sub()
                    Dim fenetre = Application.OpenForms.OfType(Of FrmEmail).FirstOrDefault()
                    If fenetre Is Nothing Then Return
                    minuterie.Stop()
                    titre = fenetre.Text
                    Cliquer(fenetre, "btnQuitter")
                End Sub
            minuterie.Start()
            GetType(FrmEmail).Assembly.EntryPoint.Invoke(Nothing, {New String() {}})
        End Using
        Assert.Equal("Envoi de textos et de courriels", titre)
        Assert.Empty(Application.OpenForms)
    End Sub

    <Fact>
    Public Sub APropos_montre_le_nom_et_la_version()
        Using fenetre As New FrmEmail
            fenetre.Show()
            Cliquer(fenetre, "btnAPropos")
            ' Cliquer returns with the box still open, so the box is found among the open forms.
            Dim boite = Application.OpenForms.OfType(Of AboutBox1).Single()
            Assert.Equal("Email", boite.Controls("lblNomProduit").Text)
            Assert.Equal("Version " & GetType(FrmEmail).Assembly.GetName().Version.ToString, boite.Controls("lblVersion").Text)
            Cliquer(boite, "btnOK")
            Assert.True(boite.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub Contacts_ajoutes_listes_choisis_puis_supprimes()
        Using fenetre As New FrmEmail
            fenetre.Show()
            fenetre.Controls("txtListeTo").Text = "ami@exemple.ca"
            fenetre.Controls("txtListCc").Text = "copie@exemple.ca"
            ' The Cc address is confirmed first, then the To address; each Yes adds that contact.
            Assert.Equal({"Ajouter le contact copie@exemple.ca", "Ajouter le contact ami@exemple.ca"},
                         Repondre(Sub() Cliquer(fenetre, "btnAjouteContact")))
        End Using
        ' A second form loads the saved contacts, and both combo boxes list them in the order they
        ' were added.
        Using fenetre As New FrmEmail
            fenetre.Show()
            Dim cbxTo = CType(fenetre.Controls("cbxTo"), ComboBox)
            Dim cbxCc = CType(fenetre.Controls("cbxCc"), ComboBox)
            Assert.Equal({"copie@exemple.ca", "ami@exemple.ca"}, cbxTo.Items.Cast(Of String))
            Assert.Equal({"copie@exemple.ca", "ami@exemple.ca"}, cbxCc.Items.Cast(Of String))
            cbxTo.SelectedIndex = 1
            cbxCc.SelectedIndex = 0
            ' Choosing an item puts that address, followed by a semicolon, into the matching
            ' recipient field.
            Assert.Equal("ami@exemple.ca;", fenetre.Controls("txtListeTo").Text)
            Assert.Equal("copie@exemple.ca;", fenetre.Controls("txtListCc").Text)
            ' One box asks for confirmation and a second reports the deletion; answering Yes
            ' empties both lists.
            Assert.Equal({"Vous voulez supprimer tous les contacts?", "Les contacts ont été supprimés"},
                         Repondre(Sub() Cliquer(fenetre, "btnSupprimeContacts")))
            Assert.Empty(cbxTo.Items)
            Assert.Empty(cbxCc.Items)
        End Using
        ' A third form starts with no contacts, so the deletion was saved.
        Using fenetre As New FrmEmail
            fenetre.Show()
            Assert.Empty(CType(fenetre.Controls("cbxTo"), ComboBox).Items)
        End Using
    End Sub

    <Fact>
    Public Sub Expediteur_et_fournisseur_sont_gardes()
        Using fenetre As New FrmEmail
            fenetre.Show()
            CType(fenetre.Controls("cbSMS"), ComboBox).SelectedIndex = 3
            ' Focus enters the sender field and leaves it after the text changes, so handlers tied
            ' to leaving the field see the new sender.
            fenetre.Controls("txtFrom").Select()
            fenetre.Controls("txtFrom").Text = "garde@exemple.ca"
            fenetre.Controls("txtPassword").Select()
        End Using
        Using fenetre As New FrmEmail
            fenetre.Show()
            Assert.Equal("garde@exemple.ca", fenetre.Controls("txtFrom").Text)
            Assert.Equal(3, CType(fenetre.Controls("cbSMS"), ComboBox).SelectedIndex)
        End Using
        ' Single requires exactly one user.config under XDG_DATA_HOME.
        Dim enregistre = File.ReadAllText(Directory.GetFiles(Environment.GetEnvironmentVariable("XDG_DATA_HOME"), "user.config", SearchOption.AllDirectories).Single())
        Assert.Contains("<string>garde@exemple.ca</string>", enregistre)
        ' The provider is stored by its list name, not by its index 3.
        Assert.Contains("<string>GMAIL</string>", enregistre)
    End Sub
End Class
