''' <summary>Datei / Öffnen and Sichern, the node fields, the recent list and Beenden.</summary>
Public Module DateiTests

    ''' <summary>
    ''' Opens the transfer sample and checks tree, status bar, menu state and recent list; Gleich
    ''' and Pruefe throw with their label on the first mismatch, so the label names the failed step.
    ''' </summary>
    Public Sub OeffnenUeberweisungZeigtBaumUndStatus()
        Dim pfad As String = Daten("pain001-sample.xml")
        Dim f = Oeffne(pfad)
        ' The root's children are the collectors and their children the transactions, so
        ' Nodes(0).Nodes(0) is the first transaction of the first collector.
        Dim wurzel As TreeNode = Baum(f).Nodes(0)
        Gleich("SEPA Überweisung", wurzel.Text, "Wurzel")
        Gleich(2, wurzel.Nodes.Count, "Sammler")
        Gleich("Auftraggeber :Muster Handels GmbH", wurzel.Nodes(0).Text, "Sammler")
        Gleich("Zahlungsempfänger :Bürobedarf Schäfer KG", wurzel.Nodes(0).Nodes(0).Text, "Transaktion")
        Gleich(pfad, Feld(f, "statusBar").Panels("xmlname").Text, "Statusleiste")
        Pruefe(ItemAn(f, "datei", "saveXML") AndAlso ItemAn(f, "druck", "Begleitzettel"), "Sichern und Begleitzettel an")
        ' The recent list keys its newest entry as "m1", and Tag carries the full path, so the
        ' file just opened must sit there.
        Gleich(pfad, Feld(f, "exBar").Groups("recent").Items("m1").Tag, "zuletzt verwendet")
    End Sub

    Public Sub OeffnenLastschriftZeigtBaum()
        Dim f = Oeffne(Daten("pain008-sample.xml"))
        Dim wurzel As TreeNode = Baum(f).Nodes(0)
        Gleich("SEPA Lastschrift", wurzel.Text, "Wurzel")
        ' The second collector is checked here, through Nodes(1), and the first debtor of the
        ' first collector on the next line.
        Gleich("Zahlungsempfänger :Sportverein Musterstadt e.V.", wurzel.Nodes(1).Text, "Sammler")
        Gleich("Zahlungspflichtiger :Hans Müller", wurzel.Nodes(0).Nodes(0).Text, "Transaktion")
    End Sub

    Public Sub OeffnenCamtUndKeinXmlGebenMeldung()
        Dim f = Oeffne(Daten("camt054-sample.xml"))
        ' Gemeldet matches any part of a logged "caption: text" entry, so only a piece of the
        ' message has to be given.
        Pruefe(Gemeldet("CAMT Formate werden nicht unterstützt !"), "CAMT-Meldung")
        Gleich(0, Baum(f).Nodes.Count, "leerer Baum")
        ' A plain-text file is reopened into the same window f, so the parse error is checked
        ' against a program that already showed the CAMT message.
        Dim kaputt As String = Path.Combine(Path.GetTempPath, "branetro-kein.xml")
        File.WriteAllText(kaputt, "kein XML")
        Oeffne(kaputt, f)
        Pruefe(Gemeldet("Fehler beim Laden einer XML Datei."), "Fehlermeldung")
        ' A still visible window shows that the load error only raised a message and did not end
        ' the program.
        Pruefe(f.Visible, "Programm läuft weiter")
    End Sub

    Public Sub KnotenFuellenIhreFelder()
        Dim f = Oeffne(Daten("pain001-sample.xml"))
        Waehle(f)
        ' Field names ending in U are the transfer view; the direct debit checks below use the
        ' same names without U.
        Gleich("MSG-2024-03-25-001", Feld(f, "txtMsgIDU").Text, "Nachrichten-ID")
        Waehle(f, 1)
        Gleich("PMT-2024-002", Feld(f, "txtPaymentIDU").Text, "Sammler-ID")
        Dim tx = Waehle(f, 0, 1)
        Gleich("Max Mustermann", Feld(f, "txtPflichtigerNameU").Text, "Empfänger")
        Gleich("DE47701500001234567890", Feld(f, "txtPflichtigerIbanU").Text, "IBAN")
        ' The transaction field must be read-only and BurlyWood-coloured together; either alone
        ' fails the check.
        Pruefe(Feld(f, "txtPflichtigerNameU").ReadOnly AndAlso Feld(f, "txtPflichtigerNameU").Appearance.BackColor = Color.BurlyWood, "in der Demo gesperrt")
        Dim l = Oeffne(Daten("pain008-sample.xml"))
        Waehle(l, 0, 0)
        Gleich("Hans Müller", Feld(l, "txtPflichtigerName").Text, "Zahlungspflichtiger")
        ' A direct debit shows groupLS and hides groupUb; the transfer group must not stay visible
        ' beside it.
        Pruefe(Feld(l, "groupLS").Visible AndAlso Not Feld(l, "groupUb").Visible, "Lastschriftfelder")
        Pruefe(Feld(l, "txtMandatID").Text.Length > 0, "Mandat")
    End Sub

    Public Sub SichernSchreibtDateiOhneBom()
        Dim f = Oeffne(Daten("pain001-sample.xml"))
        Waehle(f, 0, 1)
        Feld(f, "txtVerwendungU").Text = "Geändert im Test"
        ' A new Guid in the name gives a file that no earlier run can have left behind to satisfy
        ' the checks.
        Dim ziel As String = Path.Combine(Path.GetTempPath, "branetro-gesichert-" & Guid.NewGuid.ToString("N") & ".xml")
        ' Queued before the click: the Dialoge timer hands this path to the save dialog that
        ' saveXML opens.
        Datei(ziel)
        KlickeItem(f, "datei", "saveXML")
        Pruefe(Gemeldet("SEPA Datei " & ziel & " erfolgreich erstellt !"), "Erfolgsmeldung")
        Dim bytes() As Byte = File.ReadAllBytes(ziel)
        ' A first byte of "<" means the XML declaration is not preceded by a UTF-8 byte order
        ' mark.
        Pruefe(bytes(0) = Asc("<"), "ohne BOM")
        ' A line feed followed by two spaces before a tag shows the output is indented.
        Pruefe(File.ReadAllText(ziel).Contains(vbLf & "  <"), "eingerückt")
        ' Reopening the saved file in a new window proves the edited purpose text was written and
        ' reads back.
        Dim g = Oeffne(ziel)
        Waehle(g, 0, 1)
        Gleich("Geändert im Test", Feld(g, "txtVerwendungU").Text, "Änderung nach dem Öffnen")
    End Sub

    Public Sub SichernMitFehlerfeldWirdAbgelehnt()
        Dim f = Oeffne(Daten("pain001-sample.xml"))
        Waehle(f, 0, 1)
        ' "DE00123" is far too short for a German IBAN, so the field is flagged and saving must be
        ' refused.
        Feld(f, "txtPflichtigerIbanU").Text = "DE00123"
        KlickeItem(f, "datei", "saveXML")
        Pruefe(Gemeldet("Bitte alle Pflichtfelder (farbig markiert) ausfüllen"), "Meldung")
        Pruefe(Not Gemeldet("erfolgreich erstellt"), "nicht gesichert")
    End Sub

    Public Sub ZuletztVerwendetFuenfNeuesteZuerst()
        Try
            ' DeleteSetting throws when the section does not exist, so the exception is ignored;
            ' the list must start empty for the counts below.
            DeleteSetting("BraneTro", "Recent")
        Catch ex As Exception
        End Try
        Dim f = Starte()
        Dim pfade As New List(Of String)
        ' Six opens into a five-entry list: m1 must hold pfade(5) and, after restart, m5 pfade(1),
        ' so pfade(0) has been pushed out.
        For i As Integer = 1 To 6
            pfade.Add(Daten("pain001-sample.xml"))
            Oeffne(pfade.Last, f)
        Next
        Dim liste = Feld(f, "exBar").Groups("recent").Items
        Gleich(5, liste.Count, "fünf Einträge")
        Gleich(pfade(5), liste("m1").Tag, "neueste zuerst")
        f.Close()
        ' After a restart the list comes back from the settings, each entry clickable.
        Dim g = Starte()
        Gleich(pfade(1), Feld(g, "exBar").Groups("recent").Items("m5").Tag, "fünfter nach Neustart")
        ' Clicking m5 reopens pfade(1), which must then move to m1.
        KlickeItem(g, "recent", "m5")
        Gleich(pfade(1), Feld(g, "statusBar").Panels("xmlname").Text, "Klick öffnet")
        Gleich(pfade(1), Feld(g, "exBar").Groups("recent").Items("m1").Tag, "geöffnete Datei nach vorn")
        Feld(g, "exBar").Groups("konfiguration").Expanded = True
        ' The queued Yes answers the confirmation box; without it the timer would answer No, since
        ' that box has a No button.
        Antworte(DialogResult.Yes)
        Feld(g, "btnDelRecent").PerformClick()
        ' Warte pumps messages for 50 ms so the list update after the click can run.
        Warte(50)
        Gleich(0, Feld(g, "exBar").Groups("recent").Items.Count, "Verlauf gelöscht")
        ' After these two opens m1 is pfade(3) and m2 pfade(2); deleting pfade(2)'s file and
        ' clicking m2 must give a message and leave one entry.
        Oeffne(pfade(2), g)
        Oeffne(pfade(3), g)
        File.Delete(pfade(2))
        KlickeItem(g, "recent", "m2")
        Pruefe(Gemeldet("nicht mehr vorhanden"), "Meldung für verschwundene Datei")
        Gleich(1, Feld(g, "exBar").Groups("recent").Items.Count, "verschwundene Datei aus der Liste")
    End Sub

    Public Sub BeendenLoeschtFehlerlisteUndSchliesst()
        Dim f = Starte()
        Dim liste As String = Path.Combine(Path.GetTempPath, "errorlist.err")
        ' An error list with one entry is written to the temp folder so that its removal by
        ' Beenden can be seen.
        File.WriteAllText(liste, "invalidiban;X")
        KlickeGruppe(f, "beenden")
        Pruefe(Not File.Exists(liste), "errorlist.err gelöscht")
        ' A disposed or merely hidden window both count as closed.
        Pruefe(f.IsDisposed OrElse Not f.Visible, "Fenster zu")
    End Sub

End Module
