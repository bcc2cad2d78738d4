''' <summary>The dialogs of the main window: IBAN / BIC, bank list, creation date, address lines, help, registration, about.</summary>
Public Module DialogTests

    Private Sub OnKeyPress(ByVal c As Control, ByVal e As KeyPressEventArgs)
        ' OnKeyPress is protected, so it is invoked through reflection; the same args object is
        ' kept so its Handled flag can be read afterwards.
        GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {e})
    End Sub

    Public Sub IbanRechnerBerechnetUndUebernimmt()
        Dim f = Oeffne(Daten("pain001-sample.xml"))
        Waehle(f, 0, 1)
        ' buchstabe is an "x" keystroke; the calculator's key handler on the account field must
        ' set Handled to reject it.
        Dim iban As String = "", buchstabe As New KeyPressEventArgs("x"c)
        ' The action runs later, inside the dialog's modal loop once DrueckeKnopf opens it, so
        ' iban and buchstabe are only checked after that call returns.
        Bei(Of Global.BraneTro.frmIbanCalc)(Sub(d)
                                                Pruefe(Feld(d, "txtCountryCode").Items.Count >= 30, "Länderliste")
                                                Gleich("DE - Deutschland", Feld(d, "txtCountryCode").Text, "Land")
                                                ' Bank code 37040044 and account 532013000 must give
                                                ' DE89370400440532013000: DE, check digits 89, the
                                                ' bank code, then the account padded to ten digits,
                                                ' 0532013000.
                                                Feld(d, "txtBLZ").Text = "37040044"
                                                Feld(d, "txtKto").Text = "532013000"
                                                OnKeyPress(Feld(d, "txtKto"), buchstabe)
                                                iban = Feld(d, "txtIBAN").Text
                                                ' A letter in the bank code must disable the
                                                ' take-over button; the valid code is set back
                                                ' before clicking.
                                                Feld(d, "txtBLZ").Text = "3704004X"
                                                Pruefe(Not Feld(d, "btnGetIban").Enabled, "ungültige Bankleitzahl nicht übernehmbar")
                                                Feld(d, "txtBLZ").Text = "37040044"
                                                Feld(d, "btnGetIban").PerformClick()
                                            End Sub)
        ' Yes answers the question whether the IBAN already in the field is to be overwritten.
        Antworte(DialogResult.Yes)
        DrueckeKnopf(Feld(f, "txtPflichtigerIbanU"))
        Gleich("DE89370400440532013000", iban, "berechnete IBAN")
        Pruefe(buchstabe.Handled, "Buchstaben im Konto abgewiesen")
        Pruefe(Gemeldet("Soll die existierende IBAN Nummer überschrieben werden ?"), "Frage vor dem Überschreiben")
        Gleich("DE89370400440532013000", Feld(f, "txtPflichtigerIbanU").Text, "übernommen")
        ' Austria and a bank code are chosen and then cancelled; the field must keep the German
        ' IBAN.
        Bei(Of Global.BraneTro.frmIbanCalc)(Sub(d)
                                                Feld(d, "txtCountryCode").Text = "AT - Österreich"
                                                Feld(d, "txtBLZ").Text = "19043002"
                                                Feld(d, "btnCancel").PerformClick()
                                            End Sub)
        DrueckeKnopf(Feld(f, "txtPflichtigerIbanU"))
        Gleich("DE89370400440532013000", Feld(f, "txtPflichtigerIbanU").Text, "Abbruch ändert nichts")
        Dim land As String = ""
        ' The third opening only reads the preselected country; Austria there means the country
        ' chosen before Cancel was stored in the settings.
        Bei(Of Global.BraneTro.frmIbanCalc)(Sub(d)
                                                land = Feld(d, "txtCountryCode").Text
                                                d.Close()
                                            End Sub)
        KlickeItem(f, "Tools", "ibanbic")
        Gleich("AT - Österreich", land, "letztes Land aus den Einstellungen")
    End Sub

    Public Sub BanklisteGibtBicUndStatus()
        Dim datei As String = Path.Combine(Application.StartupPath, "sepadata.dat")
        ' Tab-separated lines with the bank code first and the BIC fifth, written in UTF-7 next to
        ' the program; Finally deletes the file so later starts see no bank list.
        File.WriteAllLines(datei, {"37040044" & vbTab & "Commerzbank" & vbTab & "x" & vbTab & "Köln" & vbTab & "COBADEFFXXX",
                                   "50010517" & vbTab & "ING-DiBa" & vbTab & "x" & vbTab & "Frankfurt" & vbTab & "INGDDEFFXXX"}, Text.Encoding.UTF7)
        Try
            Dim f = Oeffne(Daten("pain001-sample.xml"))
            ' The status bar shows the bank file's last write date.
            Gleich(CStr(File.GetLastWriteTime(datei).Date), Feld(f, "statusBar").Panels("blzDatei").Text, "Datum der Bankdatei")
            ' With a bank file present, the BIC field gets a visible button.
            Pruefe(Feld(f, "txtPflichtigerBICU").ButtonsRight(0).Visible, "BIC-Knopf sichtbar")
            Waehle(f, 0, 1)
            Bei(Of Global.BraneTro.frmBICCalc)(Sub(d)
                                                   ' The two written lines must appear as the two
                                                   ' entries of the bank list.
                                                   Gleich(2, Feld(d, "txtBLZ").Items.Count, "Bankliste")
                                                   Feld(d, "txtBLZ").SelectedIndex = 0
                                                   Feld(d, "btnGetIban").PerformClick()
                                               End Sub)
            Antworte(DialogResult.Yes)
            DrueckeKnopf(Feld(f, "txtPflichtigerBICU"))
            Gleich("COBADEFFXXX", Feld(f, "txtPflichtigerBICU").Text, "BIC der ersten Bank")
            ' Choosing the second bank in the IBAN calculator and taking the IBAN must also fill
            ' the BIC field with that bank's BIC.
            Bei(Of Global.BraneTro.frmIbanCalc)(Sub(d)
                                                    Feld(d, "txtBLZ").SelectedIndex = 1
                                                    Feld(d, "txtKto").Text = "648489890"
                                                    Feld(d, "btnGetIban").PerformClick()
                                                End Sub)
            Antworte(DialogResult.Yes)
            DrueckeKnopf(Feld(f, "txtPflichtigerIbanU"))
            Gleich("INGDDEFFXXX", Feld(f, "txtPflichtigerBICU").Text, "BIC aus dem IBAN-Rechner")
        Finally
            File.Delete(datei)
        End Try
        ' A fresh start after the delete must report the bank file as missing.
        Gleich("Nicht vorhanden", Feld(Starte(), "statusBar").Panels("blzDatei").Text, "ohne Bankdatei")
    End Sub

    Public Sub ErstellungsdatumUndAdresszeilen()
        Dim f = Oeffne(Daten("pain001-sample.xml"))
        Waehle(f)
        Dim feldDatum = Feld(f, "txtCreationDateU")
        Dim alt As String = feldDatum.Text
        Dim gezeigt As String = ""
        Bei(Of Global.BraneTro.frmCreateDate)(Sub(d)
                                                  ' The dialog splits the field into date and time
                                                  ' pickers; joined as short date and long time they
                                                  ' must equal the field text.
                                                  gezeigt = CDate(Feld(d, "txtDatum").Value).ToShortDateString & " " & CDate(Feld(d, "txtZeit").Value).ToLongTimeString
                                                  Feld(d, "btnAbbruch").PerformClick()
                                              End Sub)
        DrueckeKnopf(feldDatum)
        Gleich(alt, gezeigt, "Dialog zeigt Datum und Zeit des Felds")
        Gleich(alt, feldDatum.Text, "Abbruch behält den Wert")
        Dim jetzt As Date
        Bei(Of Global.BraneTro.frmCreateDate)(Sub(d)
                                                  Feld(d, "txtDatum").Value = New Date(2024, 2, 1)
                                                  ' Pressing the time picker's button sets it to the
                                                  ' current time, which is read back before OK.
                                                  DrueckeKnopf(Feld(d, "txtZeit"))
                                                  jetzt = CDate(Feld(d, "txtZeit").Value)
                                                  Feld(d, "btnOK").PerformClick()
                                              End Sub)
        DrueckeKnopf(feldDatum)
        ' The time set by that button must lie within one minute of now.
        Pruefe(Math.Abs((jetzt - Now).TotalMinutes) < 1, "Akt setzt die aktuelle Zeit")
        ' The field is written back as day.month.year for the chosen 1 February 2024, then the
        ' time taken from the picker.
        Gleich("01.02.2024 " & jetzt.ToLongTimeString, feldDatum.Text, "OK schreibt zurück")
        ' GetIso8601Date must produce the pattern yyyy-MM-ddTHH:mm:ss.fffzzz, such as
        ' 2024-02-01T14:05:09.250 followed by the local offset; DateTime of the parsed value drops
        ' the offset and must return the same clock time with its 250 ms.
        Dim iso As String = f.GetIso8601Date(New Date(2024, 2, 1, 14, 5, 9, 250))
        Gleich(New Date(2024, 2, 1, 14, 5, 9, 250), DateTimeOffset.ParseExact(iso, "yyyy-MM-ddTHH:mm:ss.fffzzz", Globalization.CultureInfo.InvariantCulture).DateTime, "ISO 8601 mit Zeitzone: " & iso)
        Dim l = Oeffne(Daten("pain008-sample.xml"))
        Waehle(l)
        ' An empty creation date must still let the dialog open instead of failing on the missing
        ' value.
        Feld(l, "txtCreationDate").Text = ""
        Dim geoeffnet As Boolean
        Bei(Of Global.BraneTro.frmCreateDate)(Sub(d)
                                                  geoeffnet = True
                                                  Feld(d, "btnAbbruch").PerformClick()
                                              End Sub)
        DrueckeKnopf(Feld(l, "txtCreationDate"))
        Pruefe(geoeffnet, "Dialog auch ohne Datum im Feld")
        Waehle(f, 0, 0)
        ' The name field's button on this transaction shows its address lines in a message, which
        ' must contain "Hauptstraße 12".
        DrueckeKnopf(Feld(f, "txtPflichtigerNameU"))
        Pruefe(Gemeldet("Hauptstraße 12"), "Adresszeilen")
    End Sub

    Public Sub HilfeUndOnlineInDerDemo()
        Dim f = Starte()
        KlickeItem(f, "hilfe", "hilfe")
        ' Without branetro.chm next to the program, Hilfe only shows a message.
        Pruefe(Gemeldet("Hilfedatei nicht vorhanden !"), "Hilfe ohne branetro.chm")
        Pruefe(Not ItemAn(f, "online", "onlineupdate") AndAlso Not ItemAn(f, "online", "blzdatei"), "Online aus in der Demo")
    End Sub

    Public Sub RegistrierungWeistAbUndDemoLaeuftWeiter()
        Dim f = Starte()
        Dim schluessel As String = Path.Combine(Path.GetTempPath, "branetro-test.key")
        File.WriteAllText(schluessel, "kein Schlüssel")
        ' Four reads in turn: empty name, empty serial, no file chosen, then the unreadable key
        ' file queued by Datei; Cancel then closes the dialog.
        Bei(Of Global.BraneTro.frmRegistrierung)(Sub(d)
                                                     Dim lesen = Feld(d, "btnReadLizenz")
                                                     Feld(d, "txtName").Text = ""
                                                     lesen.PerformClick()
                                                     Feld(d, "txtName").Text = "Muster"
                                                     Feld(d, "txtSN").Text = ""
                                                     lesen.PerformClick()
                                                     Feld(d, "txtSN").Text = "AAAAAA-BBBBBB-CCCCCC-DDDDDD"
                                                     lesen.PerformClick()
                                                     Datei(schluessel)
                                                     lesen.PerformClick()
                                                     Feld(d, "btnCancel").PerformClick()
                                                 End Sub)
        ' The four answers go to the message boxes in the order they appear; any further box gets
        ' the timer's default answer.
        Antworte(DialogResult.OK, DialogResult.OK, DialogResult.No, DialogResult.Yes)
        KlickeItem(f, "hilfe", "registrieren")
        For Each text As String In {"Bitte das Feld <NAME>", "Bitte das Feld <S/N>", "nicht vorhanden", "Ungültige oder veraltete Lizenzdatei", "Registrierung abgebrochen. Sie arbeiten weiterhin"}
            ' The failure text carries every logged message, so a missing or reworded one can be
            ' spotted.
            Pruefe(Gemeldet(text), text & ": " & String.Join("|", Meldungen))
        Next
        Gleich("Unregistrierte Demoversion", Feld(f, "statusBar").Panels("reginfo").Text, "Demo")
        Pruefe(f.Visible, "Programm läuft weiter")
    End Sub

    Public Sub UeberZeigtVersionUndDemo()
        ' A fresh, empty profile directory serves as HOME, so the child process starts with no
        ' settings from earlier runs.
        Dim home As String = Path.Combine(Path.GetTempPath, "branetro-profil-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(home)
        Dim ausgabe As String = StarteProzess(home, szenario:="ueber")
        ' Only the line starting with "UEBER|" matters; texte(1) to texte(5) are lblVersion,
        ' lblText, lblBeschreibung, lblCR and lblReg in that order.
        Dim zeile As String = ausgabe.Split({vbLf}, StringSplitOptions.None).FirstOrDefault(Function(z) z.StartsWith("UEBER|"))
        Pruefe(zeile IsNot Nothing, "Über-Fenster: " & ausgabe)
        ' TrimEnd removes a trailing carriage return that would remain after splitting on line
        ' feed alone.
        Dim texte() As String = zeile.TrimEnd().Split("|"c)
        Pruefe(texte(1).StartsWith("Version : 1.0.0 Release vom "), "Version: " & texte(1))
        Gleich("BraneTro", texte(2), "Titel")
        Gleich("SEPA XML Editor für Überweisungen und Lastschriften", texte(3), "Beschreibung")
        Gleich("Copyright © 2014 VelvoVo Computer", texte(4), "Copyright")
        Gleich("Unregistrierte Demoversion", texte(5), "Registrierung")
    End Sub

End Module
