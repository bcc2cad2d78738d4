''' <summary>Editing fields, Neu / Löschen, XML view, auf / zu, search and Konfiguration.</summary>
Public Module BearbeitenTests

    ''' <summary>
    ''' A wrong check sum and a text that is no IBAN at all are separate cases: the first passes the
    ''' form check in SepaIBAN and fails only IsValid, the second already fails the form regex.
    ''' </summary>
    Public Sub UngueltigeEingabenWerdenOrange()
        Dim l = Oeffne(Daten("pain008-sample.xml"))
        Waehle(l, 0, 1)
        Dim iban = Feld(l, "txtPflichtigerIban")
        iban.Text = "DE12200411550012345679"
        Pruefe(IstOrange(iban), "falsche Prüfsumme orange")
        ' This differs from the orange value only in the last digit and in having lower case and
        ' blanks. It passes because SepaIBAN.Capture strips blanks and upper-cases before the
        ' mod-97 check, and a changed last digit changes the remainder, so at most one of the two
        ' can give 1.
        iban.Text = "de12 2004 1155 0012 3456 78"
        Pruefe(Not IstOrange(iban), "gültige IBAN nicht orange")
        Feld(l, "txtEndToEnd").Text = New String("E"c, 36)
        Pruefe(IstOrange(Feld(l, "txtEndToEnd")), "zu lange Referenz orange")
        Dim f = Oeffne(Daten("pain001-sample.xml"))
        Waehle(f, 0, 1)
        ' Only 3 characters follow the country and check digits, but the IBAN form needs 11 to 30,
        ' so this fails the form before any check sum.
        Feld(f, "txtPflichtigerIbanU").Text = "DE00123"
        Pruefe(IstOrange(Feld(f, "txtPflichtigerIbanU")), "keine IBAN orange")
        Dim bic = Feld(f, "txtPflichtigerBICU")
        ' Three characters are neither the 8 nor the 11 that SepaBIC accepts.
        bic.Text = "ABC"
        Pruefe(IstOrange(bic), "ungültige BIC orange")
        Dim betrag = Feld(f, "txtZahlungsbetragU")
        betrag.Text = "0"
        Pruefe(IstOrange(betrag), "Betrag 0 orange")
    End Sub

    Public Sub BetraegeUndNamenFolgen()
        Dim f = Oeffne(Daten("pain001-sample.xml"))
        Waehle(f)
        ' The control sum is read before the edit so the change can be measured. The +100 expected
        ' below means the sample's chosen transaction held 399,90 (499,90 − 399,90 = 100).
        Dim summe As String = Feld(f, "txtControlSumU").Text
        Dim tx = Waehle(f, 0, 1)
        Feld(f, "txtZahlungsbetragU").Text = "499,90"
        Gleich(CDec(summe) + 100D, CDec(Feld(f, "txtControlSumU").Text), "Kontrollsumme")
        Feld(f, "txtPflichtigerNameU").Text = "Erika Neu"
        ' Tree labels are "Zahlungsempfänger :" followed by the name, and both a transaction node
        ' and a batch node must update as soon as the name field changes.
        Gleich("Zahlungsempfänger :Erika Neu", tx.Text, "Baum folgt dem Namen")
        Dim l = Oeffne(Daten("pain008-sample.xml"))
        Waehle(l, 1)
        Feld(l, "txtCreditorName").Text = "Verein Neu"
        Gleich("Zahlungsempfänger :Verein Neu", Baum(l).Nodes(0).Nodes(1).Text, "Sammler folgt dem Namen")
    End Sub

    Public Sub SammlerAngabenWerdenGespeichert()
        Dim f = Oeffne(Daten("pain008-sample.xml"))
        Waehle(f, 0)
        ' "NEIN" must be written as false in BtchBookg, and FNAL is one of the four sequence types
        ' SepaCheck.SequenceType keeps.
        Feld(f, "txtBatchbooking").Text = "NEIN"
        Feld(f, "txtSequenz").Text = "FNAL"
        Feld(f, "txtSepaArt").SelectedIndex = 2
        ' The Guid in "N" form gives a fresh file name per run, so earlier runs' files cannot
        ' satisfy the checks.
        Dim ziel As String = Path.Combine(Path.GetTempPath, "branetro-sammler-" & Guid.NewGuid.ToString("N") & ".xml")
        Datei(ziel)
        KlickeItem(f, "datei", "saveXML")
        Dim xml As String = File.ReadAllText(ziel)
        Pruefe(xml.Contains("<BtchBookg>false</BtchBookg>"), "Sammelbuchung")
        Pruefe(xml.Contains("<SeqTp>FNAL</SeqTp>"), "Sequenz")
        Pruefe(xml.Contains("<Cd>B2B</Cd>"), "Lastschriftart")
    End Sub

    Public Sub LeereBicWirdNotProvided()
        Dim f = Oeffne(Daten("pain008-sample.xml"))
        ' Both options are set before a node is chosen. A cleared creditor BIC then becomes
        ' NOTPROVIDED, which SepaBIC.IsValid accepts, so the field must not turn orange.
        Feld(f, "chkIBANOnly").Checked = True
        Feld(f, "chkErsetzeBIC").Checked = True
        Waehle(f, 0)
        Dim bic = Feld(f, "txtCreditorBIC")
        bic.Text = ""
        Gleich("NOTPROVIDED", bic.Text, "leere BIC")
        Pruefe(Not IstOrange(bic), "nicht orange")
    End Sub

    Public Sub NeuUndLoeschenMitKnopfUndKontextmenue()
        Dim f = Oeffne(Daten("pain001-sample.xml"))
        Dim wurzel As TreeNode = Baum(f).Nodes(0)
        MausAufKnoten(f, wurzel.Nodes(1), MouseButtons.Left)
        ' New on a batch adds a transaction (2 to 3); New on the root adds a batch holding exactly
        ' one transaction.
        Feld(f, "btnNeuTX").PerformClick()
        Gleich(3, wurzel.Nodes(1).Nodes.Count, "Neu im Sammler")
        MausAufKnoten(f, wurzel, MouseButtons.Left)
        Feld(f, "btnNeuTX").PerformClick()
        Gleich(3, wurzel.Nodes.Count, "Neu an der Wurzel: Sammler")
        Gleich(1, wurzel.Nodes(2).Nodes.Count, "mit einer Transaktion")
        MausAufKnoten(f, wurzel.Nodes(2).Nodes(0), MouseButtons.Left)
        ' A batch's only transaction cannot be deleted, so the delete button stays disabled on it.
        Pruefe(Not Feld(f, "btnDelTX").Enabled, "letzte Transaktion nicht löschbar")
        MausAufKnoten(f, wurzel.Nodes(1).Nodes(0), MouseButtons.Left)
        ' The Yes answer is queued before the click that asks for confirmation.
        Antworte(DialogResult.Yes)
        Feld(f, "btnDelTX").PerformClick()
        Gleich(2, wurzel.Nodes(1).Nodes.Count, "Löschen")
        MausAufKnoten(f, wurzel.Nodes(2), MouseButtons.Left)
        Feld(f, "btnDelTX").PerformClick()
        Gleich(2, wurzel.Nodes.Count, "Löschen eines Sammlers")
        ' The transaction count field must equal the sum over the batches that remain after a
        ' batch is deleted.
        Gleich(CStr(wurzel.Nodes(0).Nodes.Count + wurzel.Nodes(1).Nodes.Count), Feld(f, "txtNumberofTransaktionsU").Text, "Anzahl ohne den Sammler")
        Pruefe(Not Feld(f, "btnNeuTX").Enabled AndAlso Not Feld(f, "btnDelTX").Enabled, "nach dem Löschen nichts gewählt")
        MausAufKnoten(f, wurzel.Nodes(1).Nodes(0), MouseButtons.Left)
        MausAufKnoten(f, Nothing, MouseButtons.Left)
        Pruefe(Not Feld(f, "btnNeuTX").Enabled AndAlso Not Feld(f, "btnDelTX").Enabled, "Klick ins Leere")
        ' The right-click menu of the tree: New under a batch, Delete of a transaction.
        Dim menue As ContextMenuStrip = f.GetType().GetField("m_aContextMenu", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)
        MausAufKnoten(f, wurzel.Nodes(0), MouseButtons.Right)
        Pruefe(menue.Visible, "Kontextmenü offen")
        menue.Items(0).PerformClick()
        Gleich(4, wurzel.Nodes(0).Nodes.Count, "New")
        ' Node 3 is the transaction the menu just added, since the batch went from 3 to 4.
        MausAufKnoten(f, wurzel.Nodes(0).Nodes(3), MouseButtons.Right)
        menue.Items(1).PerformClick()
        Gleich(3, wurzel.Nodes(0).Nodes.Count, "Delete")
        menue.Close()
    End Sub

    Public Sub MehrfachloeschungNimmtAlleMarkierten()
        Dim f = Oeffne(Daten("pain001-sample.xml"))
        Feld(f, "chkMultiDelete").Checked = True
        Pruefe(Baum(f).CheckBoxes, "Kästchen im Baum")
        Dim sammler As TreeNode = Baum(f).Nodes(0).Nodes(0)
        sammler.Nodes(0).Checked = True
        sammler.Nodes(2).Checked = True
        ' The selected node is not checked, so it survives; only checked nodes are deleted (3 to
        ' 1).
        MausAufKnoten(f, sammler.Nodes(1), MouseButtons.Left)
        Antworte(DialogResult.Yes)
        Feld(f, "btnDelTX").PerformClick()
        Gleich(1, sammler.Nodes.Count, "zwei gelöscht")
        Gleich("Zahlungsempfänger :Max Mustermann", sammler.Nodes(0).Text, "der nicht markierte bleibt")
    End Sub

    Public Sub XmlAnsichtUndAufZu()
        Dim f = Oeffne(Daten("pain008-sample.xml"))
        Dim xmlKnopf = Feld(f, "btnXML")
        xmlKnopf.PerformClick()
        Dim xmlBaum As TreeView = Feld(f, "tvDummy")
        Pruefe(xmlBaum.Visible AndAlso Not Baum(f).Parent Is Nothing, "XML-Baum sichtbar")
        Gleich("Document", xmlBaum.Nodes(0).Text, "XML-Wurzel")
        ' While the XML tree is shown the button reads "Liste". A second click returns to the list
        ' group.
        Gleich("Liste", xmlKnopf.Text, "Knopf")
        xmlKnopf.PerformClick()
        Pruefe(Not xmlBaum.Visible AndAlso Feld(f, "groupLS").Visible, "zurück zur Liste")
        Dim auf = Feld(f, "btnExpand")
        Baum(f).CollapseAll()
        auf.PerformClick()
        ' btnExpand toggles: one click expands and relabels to "zu", the next collapses and
        ' relabels to "auf".
        Pruefe(Baum(f).Nodes(0).Nodes(1).IsExpanded AndAlso auf.Text = "zu", "auf")
        auf.PerformClick()
        Pruefe(Not Baum(f).Nodes(0).IsExpanded AndAlso auf.Text = "auf", "zu")
    End Sub

    Public Sub SucheFindetUndSpringtWeiter()
        Dim f = Oeffne(Daten("pain001-sample.xml"))
        Dim suche = Feld(f, "txtSuchen")
        suche.Text = "Mustermann"
        ' OnKeyDown is protected, so Enter is simulated through reflection.
        suche.GetType().GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(suche, {New KeyEventArgs(Keys.Enter)})
        Gleich("Zahlungsempfänger :Max Mustermann", Baum(f).SelectedNode.Text, "Treffer mit Enter")
        Gleich("1 Treffer", Feld(f, "lblTreffer").Text, "Trefferzahl")
        ' "Rechnung" stands in two transactions of the first batch, "Muster" also in the second.
        suche.Text = "Erstattung"
        DrueckeKnopf(suche)
        Gleich("Zahlungsempfänger :Van Dijk B.V.", Baum(f).SelectedNode.Text, "Treffer im zweiten Sammler")
        suche.Text = "Rechnung"
        DrueckeKnopf(suche)
        Gleich("2 Treffer", Feld(f, "lblTreffer").Text, "Trefferzahl")
        Gleich("Zahlungsempfänger :Bürobedarf Schäfer KG", Baum(f).SelectedNode.Text, "erster Treffer")
        Feld(f, "btnSucheNaechstes").PerformClick()
        Gleich("Zahlungsempfänger :Max Mustermann", Baum(f).SelectedNode.Text, "nächster Treffer")
        suche.Text = "2024"
        DrueckeKnopf(suche)
        ' The hit count is the number before the first blank of the label, e.g. "5 Treffer" gives
        ' 5.
        Dim n As Integer = CInt(Split(Feld(f, "lblTreffer").Text, " ")(0))
        Pruefe(n > 3, "Treffer in beiden Sammlern")
        ' n − 1 clicks move from the first hit to the last, which must lie in the second batch.
        For i As Integer = 1 To n - 1
            Feld(f, "btnSucheNaechstes").PerformClick()
        Next
        Pruefe(Baum(f).SelectedNode.Parent Is Baum(f).Nodes(0).Nodes(1), "Nächstes suchen erreicht den zweiten Sammler")
        suche.Text = "gibtesnicht"
        DrueckeKnopf(suche)
        Pruefe(Gemeldet("Suchbegriff < gibtesnicht >nicht gefunden !"), "keine Treffer")
    End Sub

    ''' <summary>
    ''' Searches depth-first through all nested controls for UltraLabels tagged "optional".
    ''' </summary>
    Private Function OptionaleLabels(ByVal c As Control) As List(Of Control)
        Dim liste As New List(Of Control)
        For Each k As Control In c.Controls
            If TypeOf k Is Global.Infragistics.Win.Misc.UltraLabel AndAlso CStr(k.Tag) = "optional" Then liste.Add(k)
            liste.AddRange(OptionaleLabels(k))
        Next
        Return liste
    End Function

    Public Sub KonfigurationBleibtNachNeustart()
        Dim f = Oeffne(Daten("pain001-sample.xml"))
        Feld(f, "exBar").Groups("konfiguration").Expanded = True
        Feld(f, "chkXMLTag").Checked = True
        ' Labels under hidden containers are filtered out, because a WinForms control reports
        ' Visible as False whenever a parent is hidden.
        Dim optionale = OptionaleLabels(Feld(f, "groupUb")).Where(Function(c) c.Parent.Visible).ToList()
        Pruefe(optionale.Count > 0 AndAlso optionale.All(Function(c) c.Visible), "optionale Tags sichtbar")
        Feld(f, "chkMultiDelete").Checked = True
        Feld(f, "chkNoProxy").Checked = True
        Feld(f, "chkNoError").Checked = True
        Feld(f, "chkIBANOnly").Checked = True
        ' The NOTPROVIDED option only appears once IBAN-only is checked, so the order of these
        ' steps matters.
        Pruefe(Feld(f, "chkErsetzeBIC").Visible, "NOTPROVIDED nur mit IBAN only")
        Feld(f, "chkErsetzeBIC").Checked = True
        f.Close()
        ' A fresh form must restore every option from stored settings; the tree check boxes show
        ' the multi-delete option is applied, not just restored.
        Dim g = Starte()
        For Each name As String In {"chkXMLTag", "chkMultiDelete", "chkNoProxy", "chkNoError", "chkIBANOnly", "chkErsetzeBIC"}
            Pruefe(Feld(g, name).Checked, name & " nach Neustart")
        Next
        Pruefe(Baum(g).CheckBoxes, "Mehrfachlöschung nach Neustart")
    End Sub

End Module
