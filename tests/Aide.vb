Imports System.IO
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Joue l'utilisateur de FrmEmail : clique, répond aux boîtes de message et au dialogue d'ouverture.
Module Aide

    Sub Cliquer(fenetre As Form, nom As String)
        CType(fenetre.Controls(nom), Button).PerformClick()
    End Sub

    ' Fait l'action ; chaque boîte de message ouverte entre-temps est lue puis répondue Oui,
    ' et le dialogue d'ouverture reçoit le fichier donné. Rend les textes des boîtes.
    Function Repondre(action As Action, Optional fichier As String = Nothing) As List(Of String)
        Dim messages As New List(Of String)
        Using minuterie As New Timer With {.Interval = 100}
            AddHandler minuterie.Tick,
                Sub()
                    For Each boite As Form In Application.OpenForms.Cast(Of Form).ToList()
                        If boite.GetType().Name = "MessageBoxForm" Then
                            messages.Add(CStr(boite.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(boite)))
                            boite.DialogResult = DialogResult.Yes
                        ElseIf boite.GetType().Name = "DialogForm" Then
                            boite.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = fichier
                            boite.Controls.OfType(Of Button).First(Function(b) b.Text = "Open").PerformClick()
                        End If
                    Next
                End Sub
            minuterie.Start()
            action()
        End Using
        Return messages
    End Function

    ' Les messages arrivés au serveur SMTP stand-in depuis le dernier appel, qui les retire.
    Function Recus() As List(Of String)
        Dim fichiers = Directory.GetFiles(Path.Combine(Environment.GetEnvironmentVariable("BOITE_COURRIEL"), "new"))
        Dim messages = fichiers.Select(Function(f) File.ReadAllText(f).Replace(vbCrLf, vbLf)).ToList()
        For Each f In fichiers
            File.Delete(f)
        Next
        Return messages
    End Function
End Module
