''' <summary>Editing fields, Neu / Löschen, XML view, auf / zu, search and Konfiguration (J5, J7 to J10, J12).</summary>
Public Module BearbeitenTests

    Public Sub UngueltigeEingabenWerdenOrange()
        Dim l = Oeffne(Daten("pain008-sample.xml"))
        Waehle(l, 0, 1)
        Dim iban = Feld(l, "txtPflichtigerIban")
        iban.Text = "DE12200411550012345679"
        Pruefe(IstOrange(iban), "falsche Prüfsumme orange")
        iban.Text = "de12 2004 1155 0012 3456 78"
        Pruefe(Not IstOrange(iban), "gültige IBAN nicht orange")
        Dim f = Oeffne(Daten("pain001-sample.xml"))
        Waehle(f, 0, 1)
        Feld(f, "txtPflichtigerIbanU").Text = "DE00123"
        Pruefe(IstOrange(Feld(f, "txtPflichtigerIbanU")), "keine IBAN orange")
        Dim bic = Feld(f, "txtPflichtigerBICU")
        bic.Text = "ABC"
        Pruefe(IstOrange(bic), "ungültige BIC orange")
        Dim betrag = Feld(f, "txtZahlungsbetragU")
        betrag.Text = "0"
        Pruefe(IstOrange(betrag), "Betrag 0 orange")
    End Sub

    Public Sub BetraegeUndNamenFolgen()
        Dim f = Oeffne(Daten("pain001-sample.xml"))
        Waehle(f)
        Dim summe As String = Feld(f, "txtControlSumU").Text
        Dim tx = Waehle(f, 0, 1)
        Feld(f, "txtZahlungsbetragU").Text = "499,90"
        Gleich(CDec(summe) + 100D, CDec(Feld(f, "txtControlSumU").Text), "Kontrollsumme")
        Feld(f, "txtPflichtigerNameU").Text = "Erika Neu"
        Gleich("Zahlungsempfänger :Erika Neu", tx.Text, "Baum folgt dem Namen")
        Dim l = Oeffne(Daten("pain008-sample.xml"))
        Waehle(l, 1)
        Feld(l, "txtCreditorName").Text = "Verein Neu"
        Gleich("Zahlungsempfänger :Verein Neu", Baum(l).Nodes(0).Nodes(1).Text, "Sammler folgt dem Namen")
    End Sub

    Public Sub SammlerAngabenWerdenGespeichert()
        Dim f = Oeffne(Daten("pain008-sample.xml"))
        Waehle(f, 0)
        Feld(f, "txtBatchbooking").Text = "NEIN"
        Feld(f, "txtSequenz").Text = "FNAL"
        Feld(f, "txtSepaArt").SelectedIndex = 2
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
        Feld(f, "btnNeuTX").PerformClick()
        Gleich(3, wurzel.Nodes(1).Nodes.Count, "Neu im Sammler")
        MausAufKnoten(f, wurzel, MouseButtons.Left)
        Feld(f, "btnNeuTX").PerformClick()
        Gleich(3, wurzel.Nodes.Count, "Neu an der Wurzel: Sammler")
        Gleich(1, wurzel.Nodes(2).Nodes.Count, "mit einer Transaktion")
        MausAufKnoten(f, wurzel.Nodes(2).Nodes(0), MouseButtons.Left)
        Pruefe(Not Feld(f, "btnDelTX").Enabled, "letzte Transaktion nicht löschbar")
        MausAufKnoten(f, wurzel.Nodes(1).Nodes(0), MouseButtons.Left)
        Antworte(DialogResult.Yes)
        Feld(f, "btnDelTX").PerformClick()
        Gleich(2, wurzel.Nodes(1).Nodes.Count, "Löschen")
        ' The right-click menu of the tree: New under a batch, Delete of a transaction.
        Dim menue As ContextMenuStrip = f.GetType().GetField("m_aContextMenu", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)
        MausAufKnoten(f, wurzel.Nodes(0), MouseButtons.Right)
        Pruefe(menue.Visible, "Kontextmenü offen")
        menue.Items(0).PerformClick()
        Gleich(4, wurzel.Nodes(0).Nodes.Count, "New")
        MausAufKnoten(f, wurzel.Nodes(0).Nodes(3), MouseButtons.Right)
        menue.Items(1).PerformClick()
        Gleich(3, wurzel.Nodes(0).Nodes.Count, "Delete")
        menue.Close()
    End Sub

End Module

