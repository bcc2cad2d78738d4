''' <summary>The error overview and the Begleitzettel.</summary>
Public Module FehlerUndDruckTests

    Private Function FehlerFenster() As Form
        ' The error window is found by its form name, not its type.
        Return Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Name = "frmFehler")
    End Function

    ''' <summary>Chooses the entry of the error window that names this value.</summary>
    Private Sub WaehleFehler(ByVal wert As String)
        ' Entries match on their second column, the faulty value; an empty value picks the entry
        ' with no value, and First throws if nothing matches.
        Dim liste As ListView = Feld(FehlerFenster(), "lstFehler")
        liste.Items.Cast(Of ListViewItem).First(Function(i) i.SubItems(1).Text = wert).Selected = True
        ' Warte lets the selection handler move the tree before the caller reads SelectedNode.
        Warte(50)
    End Sub

    Public Sub FehlerlisteOeffnetFensterUndSpringt()
        Dim f = Oeffne(Daten("pain001-errors.xml"))
        ' Each line of errorlist.err is "kind;value"; a missing amount leaves the value after the
        ' semicolon empty.
        Dim zeilen() As String = File.ReadAllLines(Path.Combine(Path.GetTempPath, "errorlist.err"))
        Pruefe(zeilen.Contains("invalidiban;DE47701500001234567891") AndAlso zeilen.Contains("invalidbic;1NGDDEFFXXX") AndAlso zeilen.Contains("invalidamount;"), "errorlist.err: " & String.Join("|", zeilen))
        Pruefe(FehlerFenster() IsNot Nothing, "Fehlerfenster offen")
        Pruefe(ItemAn(f, "Tools", "fehler"), "Fehlerübersicht an")
        WaehleFehler("DE47701500001234567891")
        Gleich("Zahlungsempfänger :Max Mustermann", Baum(f).SelectedNode.Text, "Sprung zur IBAN")
        WaehleFehler("1NGDDEFFXXX")
        Gleich("Zahlungsempfänger :Bürobedarf Schäfer KG", Baum(f).SelectedNode.Text, "Sprung zur BIC")
        ' The empty value belongs to a transaction in the second collector.
        WaehleFehler("")
        Gleich("Zahlungsempfänger :Van Dijk B.V.", Baum(f).SelectedNode.Text, "Sprung in den zweiten Sammler")
        ' "Fehlerübersicht" brings the open window to the front instead of a second one.
        KlickeItem(f, "Tools", "fehler")
        ' Only one window named frmFehler may exist after the click.
        Gleich(1, Application.OpenForms.Cast(Of Form).Count(Function(x) x.Name = "frmFehler"), "ein Fehlerfenster")
        ' Aufraeumen closes every form, the error window included, so the lookup below finds only
        ' the one for the direct debit file.
        Aufraeumen()
        Dim l = Oeffne(Daten("pain008-errors.xml"))
        WaehleFehler("DE13200411550012345678")
        Gleich("Zahlungspflichtiger :Petra Schmidt", Baum(l).SelectedNode.Text, "Sprung in der Lastschrift")
    End Sub

    Public Sub WertInMehrerenTransaktionenSpringtZumErsten()
        Dim pfad As String = Daten("pain001-errors.xml")
        ' Replacing another IBAN in the file with the faulty one makes that value occur in two
        ' transactions.
        File.WriteAllText(pfad, File.ReadAllText(pfad).Replace("AT611904300234573201", "DE47701500001234567891"))
        Dim f = Oeffne(pfad)
        WaehleFehler("DE47701500001234567891")
        Gleich("Zahlungsempfänger :Max Mustermann", Baum(f).SelectedNode.Text, "erster der beiden")
        ' btnSucheNaechstes must move from the first match to the second.
        Feld(f, "btnSucheNaechstes").PerformClick()
        Gleich("Zahlungsempfänger :Alpen Software GmbH", Baum(f).SelectedNode.Text, "nächster Treffer")
    End Sub

    Public Sub SaubereDateiUndKeineFehlerpruefung()
        Dim f = Oeffne(Daten("pain001-sample.xml"))
        ' A file without errors must leave no errorlist.err behind.
        Pruefe(Not File.Exists(Path.Combine(Path.GetTempPath, "errorlist.err")), "keine Liste")
        Pruefe(Not ItemAn(f, "Tools", "fehler") AndAlso FehlerFenster() Is Nothing, "nichts angeboten")
        ' With chkNoError checked, the file with errors must open with no error window and no
        ' Fehlerübersicht item.
        Feld(f, "chkNoError").Checked = True
        Oeffne(Daten("pain001-errors.xml"), f)
        Pruefe(FehlerFenster() Is Nothing AndAlso Not ItemAn(f, "Tools", "fehler"), "Keine Fehlerprüfung")
    End Sub

    Public Sub BegleitzettelZeigtDieWerteDerDatei()
        For Each datei As String In {"pain001-sample.xml", "pain008-sample.xml"}
            Dim f = Oeffne(Daten(datei))
            Dim inhalt As New List(Of String)
            Dim bericht As String = ""
            ' The report's title names the .rdlc used, and every grid cell is collected through
            ' Alle, which also finds grids nested in other controls.
            Bei(Of Global.BraneTro.frmDruckListe)(Sub(d)
                                                     bericht = d.Text
                                                     For Each grid As DataGridView In Alle(d).OfType(Of DataGridView)()
                                                         For Each zeile As DataGridViewRow In grid.Rows
                                                             For Each zelle As DataGridViewCell In zeile.Cells
                                                                 inhalt.Add(Convert.ToString(zelle.Value))
                                                             Next
                                                         Next
                                                     Next
                                                     d.Close()
                                                 End Sub)
            KlickeItem(f, "druck", "Begleitzettel")
            ' Transfers must use repBegleitU.rdlc, direct debits repBegleitL.rdlc, each with
            ' values taken from its file.
            If datei.StartsWith("pain001") Then
                Pruefe(bericht.Contains("repBegleitU.rdlc"), "Überweisungsbericht: " & bericht)
                Pruefe(inhalt.Contains("Muster Handels GmbH") AndAlso inhalt.Contains("MSG-2024-03-25-001") AndAlso inhalt.Contains("DE77100100100123456789"), "Werte: " & String.Join("|", inhalt))
            Else
                Pruefe(bericht.Contains("repBegleitL.rdlc"), "Lastschriftbericht: " & bericht)
                Pruefe(inhalt.Contains("LS-2024-04-0001") AndAlso inhalt.Contains("COBADEFFXXX") AndAlso inhalt.Contains("2024-04-15"), "Werte: " & String.Join("|", inhalt))
            End If
        Next
        Dim u = Oeffne(Daten("pain001-sample.xml"))
        Waehle(u, 0, 1)
        ' An empty end-to-end reference must stop the report with a message naming the missing
        ' field.
        Feld(u, "txtEndToEndU").Text = ""
        KlickeItem(u, "druck", "Begleitzettel")
        Pruefe(Gemeldet("Ende-zu-Ende-Referenz"), "Meldung statt Bericht: " & String.Join("|", Meldungen))
    End Sub

    ''' <summary>
    ''' Collects every descendant depth-first, each parent before its children; a control with no
    ''' children gives an empty list.
    ''' </summary>
    Private Function Alle(ByVal c As Control) As List(Of Control)
        Dim liste As New List(Of Control)
        For Each k As Control In c.Controls
            liste.Add(k)
            liste.AddRange(Alle(k))
        Next
        Return liste
    End Function

End Module
