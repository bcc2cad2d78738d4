''' <summary>
''' Runs a Windows Forms dialog around a licensing lock object: it creates and configures the lock,
''' decides whether the program may run as a registered full version or a limited demo, and builds a
''' header text from the registered user data. The constructors call InitDLL, which creates oLock
''' and keeps its error code in mErrCode; the two-argument constructor then either shows the form
''' modally or fills RegistrierungsInfos. Reading regDataOK runs checkMyR, which evaluates mErrCode,
''' the registration state, the days used and the start count, may reopen this form through ShowReg,
''' and may terminate the process with End. Inside the dialog, the key-file button imports a key and
''' compares its name and serial with the text boxes, while the cancel button sets the flag that
''' checkMyR reads once the modal call returns. All results travel through the m-prefixed fields, so
''' oLock must be set, by InitDLL or the LockData setter, before MakeRegData or checkMyR use it.
''' </summary>
Public Class frmRegistrierung


#Region "Properties"
    ''' <summary>
    ''' True only when InitDLL ran and saw error code zero; it stays False when the first
    ''' constructor gets initLock False.
    ''' </summary>
    Private mInitErfolg As Boolean
    Private mAllowOnline As Boolean
    ''' <summary>
    ''' Set True by the cancel button and reset to False by a successful key import; checkMyR reads
    ''' it after each modal ShowReg call to decide whether to end the program.
    ''' </summary>
    Private mCancelreg As Boolean
    Private mRegDataOK As Boolean
    Private mCriticalInfo As String
    Private mRegData As String
    ''' <summary>
    ''' Snapshot taken once in InitDLL; checkMyR compares this stored value, not a fresh one from
    ''' the lock.
    ''' </summary>
    Private mErrCode As sevSoft.sevLock.sevLockErrCode

    Private oLock As sevSoft.sevLock
    ''' <summary>
    ''' The setter swaps the lock instance every other method uses, but leaves mErrCode and
    ''' mInitErfolg as they were.
    ''' </summary>
    Public Property LockData() As sevSoft.sevLock
        Get
            Return oLock
        End Get
        Set(value As sevSoft.sevLock)
            oLock = value

        End Set
    End Property

    Public Property RegistrierungsInfos() As String
        Get
            Return mRegData
        End Get
        Private Set(value As String)
            mRegData = value
        End Set
    End Property

    Public Property AbbruchRegistrierung() As Boolean
        Get
            Return mCancelreg
        End Get
        Private Set(value As Boolean)
            mCancelreg = value
        End Set
    End Property

    ''' <summary>
    ''' Declared without a type, so it is an Object property; after InitDLL it is empty for error
    ''' code zero and holds a message otherwise.
    ''' </summary>
    Public Property CriticalInfo
        Get
            Return mCriticalInfo
        End Get
        Private Set(value)
            mCriticalInfo = value
        End Set
    End Property

    ''' <summary>
    ''' The getter is not a plain read: each access runs checkMyR first, which can show message
    ''' boxes, open this form modally or end the process, so reading it twice repeats all checks and
    ''' prompts.
    ''' </summary>
    Public Property regDataOK() As Boolean
        Get
            checkMyR()
            Return mRegDataOK
        End Get
        Private Set(value As Boolean)
            mRegDataOK = value
        End Set
    End Property

    Public Property AllowOnline() As Boolean
        Get
            Return mAllowOnline
        End Get
        Set(value As Boolean)
            mAllowOnline = value
        End Set
    End Property

    Public Property InitErfolg As Boolean
        Get
            Return mInitErfolg
        End Get
        Private Set(value As Boolean)
            mInitErfolg = value
        End Set
    End Property
#End Region


#Region "Construktoren"
    ''' <summary>
    ''' The lock is created only when initLock is True; otherwise oLock stays unset until LockData
    ''' is assigned.
    ''' </summary>
    Public Sub New(ByVal initLock As Boolean)
        MyBase.New()


        'Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        'Füge Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        If initLock Then
            Me.mInitErfolg = InitDLL()
        End If


    End Sub

    ''' <summary>
    ''' The lock is created here whatever initlock holds; with showReg True the constructor only
    ''' returns after the modal form closes, with False it builds the registration text instead.
    ''' </summary>
    Public Sub New(ByVal initlock As Boolean, ByVal showReg As Boolean)
        MyBase.New()

        'Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        Me.mInitErfolg = InitDLL()

        If showReg Then
            ShowDialog()
        Else
            MakeRegData()
        End If


    End Sub
#End Region


    ''' <summary>
    ''' For a registered lock, five user fields are joined, each followed by CRLF, so the text ends
    ''' with a line break; otherwise it is the fixed demo text without one.
    ''' </summary>
    Private Sub MakeRegData()
        ' ermittelt die Infos für den Global-Header
        Dim lzStr As String = String.Empty

        If oLock.IsRegistered Then
            With oLock
                lzStr = lzStr & .UserData(sevSoft.sevLock.sevLockUserData.sevLockUserDataname) & vbCrLf
                lzStr = lzStr & .UserData(sevSoft.sevLock.sevLockUserData.sevLockUserDatafirm) & vbCrLf
                lzStr = lzStr & .UserData(sevSoft.sevLock.sevLockUserData.sevLockUserDatastra) & vbCrLf
                lzStr = lzStr & .UserData(sevSoft.sevLock.sevLockUserData.sevLockUserDataplzo) & vbCrLf
                lzStr = lzStr & .UserData(sevSoft.sevLock.sevLockUserData.sevLockUserDataregnr) & vbCrLf

            End With
        Else
            lzStr = "Unregistrierte Demoversion"
        End If

        Me.mRegData = lzStr
    End Sub

    Private Sub ShowReg()
        ShowDialog()
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order: the stored error code, then the registered path, then for the
    ''' demo the days limit, the start limit and finally an info box. At each limit prompt, No ends
    ''' the program, and Yes opens this form, after which a cancel ends the program and anything
    ''' else returns early.
    ''' </summary>
    Private Sub checkMyR()
        Dim intResp, mese As Integer
        Dim rtStr As String
        Dim OKok As Boolean = False


        intResp = 0

        intResp = mErrCode
        ' Setting Expired in this branch also makes the later days-used test false, since that
        ' test requires Expired to be False.
        If intResp = 7 Then
            'Systemdatum ist zurückgesetzt worden
            oLock.Expired = True
            ' The MessageBox result is stored in a String and compared with DialogResult.Yes
            ' through Visual Basic's implicit conversions.
            rtStr = System.Windows.Forms.MessageBox.Show _
           ("Systemdatum wurde zurückgesetzt! Testzeitraum ist leider abgelaufen." & vbCrLf & _
            "Software jetzt registrieren ?", "Registrierung", _
             MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If rtStr = DialogResult.Yes Then
                ShowReg()

                If mCancelreg Then
                    MessageBox.Show("Registrierung wurde abgebrochen. Programm wird beendet", _
                                    "Registrierung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                    End
                Else
                    ' Returning here skips every later check, so mRegDataOK keeps whatever the
                    ' dialog set, True after a successful import.
                    Return
                End If
            Else
                MessageBox.Show("Registrierung wurde abgebrochen. Programm wird beendet", _
                                "Registrierung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                End
            End If


        End If


        ' Both flags are set True before snDatas runs; if the data fail the format check, the
        ' second data set is removed and the process ends, so this branch never hands back a False
        ' result.
        If oLock.IsRegistered Then
            Me.mRegDataOK = True
            Me.mAllowOnline = True
            statusText = "Registrierte Vollversion"
            If Not snDatas() Then
                Me.mAllowOnline = False
                MessageBox.Show("Fehlerhafte Registrierungsdaten !" & vbCrLf & _
                                "Bitte laden Sie sich unsere Originalsoftware und registrieren Sie das Produkt erneut !", _
                                "Registrierung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                oLock.RemoveData(sevSoft.sevLock.sevLockRemoveData.sevLockRemoveDataSecond)
                End
            End If
        Else
            Me.mAllowOnline = False

            statusText = "Unregistrierte Demoversion"
            ' And does not short-circuit, so both operands are evaluated; with Expired False,
            ' DaysUsed 10 leads to the prompt while 9 skips it.
            If Not oLock.Expired And oLock.DaysUsed >= 10 Then
                'Zeitraum abgelaufen
                rtStr = MessageBox.Show("Testzeitraum ist leider abgelaufen." & vbCrLf & _
                "Software jetzt registrieren ?", "Registrierung", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If rtStr = DialogResult.Yes Then
                    ShowReg()
                    If mCancelreg Then
                        MessageBox.Show("Registrierung wurde abgebrochen. Programm wird beendet", _
                                        "Registrierung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                        End
                    Else
                        Return
                    End If

                Else
                    MessageBox.Show("Registrierung wurde abgebrochen. Programm wird beendet", _
                                    "Registrierung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                    End
                End If
            End If

            ' With StartedCount 10 the prompt appears; with 9 control falls through to the info
            ' box showing "9. von 10".
            If oLock.StartedCount >= 10 Then
                rtStr = MessageBox.Show("Demoversion wurde bereits 10 mal gestartet." & vbCrLf & _
                       "Software jetzt registrieren ?", "Registrierung", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If rtStr = DialogResult.Yes Then

                    ShowReg()
                    If mCancelreg Then
                        MessageBox.Show("Registrierung wurde abgebrochen. Programm wird beendet", _
                                        "Registrierung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                        End
                    Else
                        Return
                    End If

                Else
                    MessageBox.Show("Registrierung wurde abgebrochen. Programm wird beendet", _
                                    "Registrierung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                    End
                End If
            End If
            ' Reached only when neither limit prompt returned early; the info box marks the data
            ' OK so the demo keeps running.
            If Not oLock.IsRegistered Then
                MessageBox.Show("Dies ist der " & CStr(oLock.StartedCount) & ". von 10 Programmstarts", _
                                "Registrierung", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Me.mRegDataOK = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Checks the stored registration data for completeness and the serial format: name, firm and
    ''' street must be non-empty and the serial must be four six-character blocks joined by three
    ''' hyphens, e.g. "aaaaaa-bbbbbb-cccccc-dddddd". Each failed test clears both mRegDataOK and OK
    ''' and checking continues, so the result is True only if every test passes.
    ''' </summary>
    Private Function snDatas() As Boolean
        ' Five slots, indexes 0 to 4, typed Object so Len and concatenation accept whatever
        ' UserData returns.
        Dim strDatum(4) As Object
        Dim digit As String = String.Empty
        Dim OK As Boolean = True
        Dim i, j As Long

        strDatum(0) = oLock.UserData(sevSoft.sevLock.sevLockUserData.sevLockUserDataname)
        strDatum(1) = oLock.UserData(sevSoft.sevLock.sevLockUserData.sevLockUserDataregnr)
        strDatum(2) = oLock.UserData(sevSoft.sevLock.sevLockUserData.sevLockUserDatatext)
        strDatum(3) = oLock.UserData(sevSoft.sevLock.sevLockUserData.sevLockUserDatafirm)
        strDatum(4) = oLock.UserData(sevSoft.sevLock.sevLockUserData.sevLockUserDatastra)
        For i = 0 To 4

            digit = digit & strDatum(i)
        Next

        ' The concatenation of all five fields serves only this emptiness test.
        If Len(digit) = 0 Then OK = False

        If Len(strDatum(0)) = 0 Then
            Me.mRegDataOK = False : OK = False
        End If
        If Len(strDatum(3)) = 0 Then
            Me.mRegDataOK = False : OK = False
        End If
        If Len(strDatum(4)) = 0 Then
            Me.mRegDataOK = False : OK = False
        End If
        '
        If InStr(1, strDatum(1), "-") = 0 Then
            Me.mRegDataOK = False : OK = False
        End If

        ' Prüfen, ob unzulässige Elemente eingegeben
        Dim zahlen() As String = Split(strDatum(1), "-")
        ' UBound 3 means four parts; a serial with no hyphen yields 0.
        Dim ubo As Long = UBound(zahlen)
        ' Zahl der Trennstriche zu hoch / zu niedrig
        If ubo <> 3 Then
            Me.mRegDataOK = False : OK = False
        End If
        ' Zahl der Zeichen je Zahlenblock falsch ? 
        For i = 0 To 3
            ' OrElse stops before zahlen(i) is read when fewer than four parts exist, so a short
            ' split cannot index past the array.
            If i > ubo OrElse Len(zahlen(i)) <> 6 Then
                Me.mRegDataOK = False : OK = False
            End If
        Next

        ' Anzahl der Trennzeichen muss 3 sein
        Dim trnZeichen As Long
        For i = 1 To Len(strDatum(1))
            If Mid(strDatum(1), i, 1) = "-" Then trnZeichen += 1
        Next
        If trnZeichen <> 3 Then
            Me.mRegDataOK = False : OK = False
        End If


        ' Mid is 1-based: six characters, hyphen at 7, six more, hyphen at 14, six more, hyphen at
        ' 21.
        If Mid(strDatum(1), 7, 1) <> "-" Or Mid(strDatum(1), 14, 1) <> "-" _
            Or Mid(strDatum(1), 21, 1) <> "-" Then
            Me.mRegDataOK = False : OK = False
        End If

        ' 27 is four blocks of six plus three hyphens.
        If Len(strDatum(1)) <> 26 + 1 Then
            Me.mRegDataOK = False : OK = False
        End If


        Return OK

    End Function

    ''' <summary>
    ''' Creates the lock from the resource text, sets multiuser mode and the AppId, and reads
    ''' ErrCode. Only code zero returns True; the system-time error also sets Expired, and any other
    ''' code puts its enum text into mCriticalInfo.
    ''' </summary>
    Private Function InitDLL() As Boolean
        Dim rtCode As Integer
        mCriticalInfo = ""

        Dim licData As String = My.Resources.glk

        oLock = New sevSoft.sevLock(licData)
        With oLock
            .UserMode = sevSoft.sevLock.sevLockUserMode.sevLockUserModeMultiuser
            .AppId = "BraneTro"
            mErrCode = .ErrCode
        End With


        If mErrCode = sevSoft.sevLock.sevLockErrCode.sevLockErrSystemTimeError Then
            mCriticalInfo = "Bitte informieren Sie uns unter Angabe folgenden Fehlercodes : " & _
                    "Achtung! Systemdatum wurde zurückgesetzt!"
            oLock.Expired = True

            Return False
        ElseIf mErrCode = 0 Then
            Return True
        Else
            mCriticalInfo = "Bitte informieren Sie uns unter Angabe folgenden Fehlercodes : " & mErrCode.ToString
            Return False
        End If


    End Function


    Private Sub frmRegistrierung_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

#Region "Toolbar"


    ''' <summary>
    ''' The flag is set before Close so the code that opened the form modally can read it
    ''' afterwards.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        mCancelreg = True
        Me.Close()
    End Sub
#End Region

    ''' <summary>
    ''' Needs both text boxes filled, then expects the key file in the startup folder as product
    ''' name, hyphen, entered name and ".key", offering a file picker when it is missing.
    ''' </summary>
    Private Sub btnReadLizenz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReadLizenz.Click
        ' das ist die alternative Anmeldung
        ' über Import einer "key"-Datei

        Dim lzFileUpdate As String


        ' 1. Prüfen, ob Eingabefelder gefüllt

        If Me.txtName.Text.Length = 0 Then
            MessageBox.Show("Bitte das Feld <NAME> mit den Registrierungsangaben ausfüllen", _
                               "Registrierung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            Return
        End If

        If Me.txtSN.Text.Length = 0 Then
            MessageBox.Show("Bitte das Feld <S/N> mit den Registrierungsangaben ausfüllen", _
                               "Registrierung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            Return
        End If


        Dim rtStr As String
        Dim DlgResp As System.Windows.Forms.DialogResult

        Dim intResp As Integer
        Dim OKok As Boolean = False

        Dim respFileImport As Boolean
        rtStr = String.Empty

        ' For the name "Demo" this gives the startup folder plus "\" plus the product name plus
        ' "-Demo.key".
        lzFileUpdate = Application.StartupPath & "\" & _
        Application.ProductName & "-" & Me.txtName.Text & ".key"


        If Not IO.File.Exists(lzFileUpdate) Then

            DlgResp = MessageBox.Show("Lizenzdatei <" & lzFileUpdate & "> nicht vorhanden ! " & _
                             "Die Datei sollte sich im Programmordner befinden" & vbCrLf & vbCrLf & _
                             "Soll die Datei manuell geladen werden ?", _
                             "Registrierung", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If DlgResp = DialogResult.No Then
                Return
            Else
                ' Cancelling the file picker returns without reading any key file.
                Dim ofResp As DialogResult = Me.OpenFileDialog.ShowDialog(Me)

                If ofResp = Global.System.Windows.Forms.DialogResult.OK Then
                    Try

                        lzFileUpdate = Me.OpenFileDialog.FileName

                    Catch ex As Exception

                        MessageBox.Show("Fehlerhafte Lizenzdatei <" & lzFileUpdate & "> ! " & _
                                          "Bitte fordern Sie bei der Firma VelvoVo Computer neue Lizenzdaten an.", _
                                            "Registrierung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)


                    End Try
                Else
                    Return
                End If
            End If

        End If

        ' 3. Key-Datei einlesen

        respFileImport = oLock.ReadKeyFile(lzFileUpdate, False)



        ' If the import succeeds but the lock still reports unregistered, the inner block is
        ' skipped and the final check runs with mRegDataOK unchanged.
        If respFileImport Then

            If oLock.IsRegistered = True Then


                'Hier wird die Seriennummer noch überprüft, ob der
                'eingegebene Name zum Schlüssel passt !
                Dim strNameLock As String = oLock.UserData(sevSoft.sevLock.sevLockUserData.sevLockUserDataname)
                Dim strSNLock As String = oLock.UserData(sevSoft.sevLock.sevLockUserData.sevLockUserDataregnr)
                ' The name is trimmed on both sides, while the serial comparison below trims only
                ' the typed value.
                If Me.txtName.Text.Trim <> strNameLock.Trim Then
                    ' On a mismatch the imported data set is removed again and the dialog stays
                    ' open for another attempt.
                    oLock.RemoveData(sevSoft.sevLock.sevLockRemoveData.sevLockRemoveDataFirst)
                    MessageBox.Show("Der geladene Lizenzschlüssel passt nicht zu den Registrierungsdaten (Name fehlerhaft)", "Registrierung Fehler", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Me.mRegDataOK = False
                    Return
                End If
                If Me.txtSN.Text.Trim <> strSNLock Then
                    oLock.RemoveData(sevSoft.sevLock.sevLockRemoveData.sevLockRemoveDataFirst)
                    MessageBox.Show("Der geladene Lizenzschlüssel passt nicht zu den Registrierungsdaten (Seriennummer fehlerhaft)", "Registrierung Fehler", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Me.mRegDataOK = False
                    Return
                End If


                statusText = "Registrierte Vollversion"
                Me.mRegDataOK = True
                Me.mAllowOnline = True
                Me.mCancelreg = False

                ' Execution continues after Close, so with mRegDataOK now True the block below
                ' also runs and shows the success message.
                Me.Close()

            End If
        Else
            MessageBox.Show("Ungültige oder veraltete Lizenzdatei" & vbCrLf & _
                            "Bitte fordern Sie einen neuen Lizenzschlüssel bei der Fa VelvoVo Computer an", "Registrierung Fehler", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.mRegDataOK = False
            Return
        End If

        If Me.mRegDataOK Then
            MessageBox.Show("Die Lizenzdaten wurden korrekt eingegeben", "Registrierung erfolgreich", _
                    MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            statusText = "Registrierte Vollversion"
            Me.mRegDataOK = True
            Me.mAllowOnline = True
            Me.mCancelreg = False

            Me.Close()
        End If

    End Sub
End Class
