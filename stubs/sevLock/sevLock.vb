' STAND-IN for the copy-protection library sevSoft.sevLock, which no registry serves.
' Written from the callers (frmRegistrierung, frmInfoVelvoVo, frmSepaForm) only, with just the
' members they use. It never registers anything: IsRegistered is always False, ReadKeyFile refuses
' every file, UserData is always empty, and no key is made or accepted. It does keep the trial:
' per AppId a small text file under the user's profile
' (<ApplicationData>/sevLock/<AppId>.trial, or $HOME/.sevLock/ when there is no such folder)
' holds the first start, the last start (both UTC), the start count and the expired flag.
' The licence data string given to the constructor is kept as it is and never interpreted.
Imports System.Globalization
Imports System.IO

Namespace sevSoft

    Public Class sevLock

        Public Enum sevLockErrCode
            sevLockErrSystemTimeError = 7
        End Enum

        Public Enum sevLockUserData
            sevLockUserDataname
            sevLockUserDatafirm
            sevLockUserDatastra
            sevLockUserDataplzo
            sevLockUserDataregnr
            sevLockUserDatatext
            Firma
            Ansprechpartner
            Kundennummer
            Telefon
            Email
        End Enum

        Public Enum sevLockRemoveData
            sevLockRemoveDataFirst
            sevLockRemoveDataSecond
        End Enum

        Public Enum sevLockUserMode
            sevLockUserModeMultiuser
        End Enum

        ' State files already counted by this process: one start per process, however many
        ' objects it makes.
        Private Shared ReadOnly countedInProcess As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)

        Private ReadOnly mLicData As String
        Private mAppId As String
        Private mStateFile As String
        Private mErrCode As sevLockErrCode
        Private mFirstUtc As DateTime
        Private mCount As Integer
        Private mExpired As Boolean

        Public Sub New(licData As String)
            mLicData = licData
        End Sub

        Public Property UserMode As sevLockUserMode

        ''' <summary>Setting the AppId loads its trial state, counts this process's start once and
        ''' sets ErrCode.</summary>
        Public Property AppId As String
            Get
                Return mAppId
            End Get
            Set(value As String)
                mAppId = value
                mStateFile = StateFileFor(value)
                SyncLock countedInProcess
                    UpdateState(countedInProcess.Add(mStateFile), False)
                End SyncLock
            End Set
        End Property

        Public ReadOnly Property ErrCode As sevLockErrCode
            Get
                Return mErrCode
            End Get
        End Property

        Public ReadOnly Property IsRegistered As Boolean
            Get
                Return False
            End Get
        End Property

        Public ReadOnly Property StartedCount As Integer
            Get
                Return mCount
            End Get
        End Property

        Public ReadOnly Property DaysUsed As Integer
            Get
                If mStateFile Is Nothing Then Return 0
                Return Math.Max(0, (DateTime.Today - mFirstUtc.ToLocalTime().Date).Days)
            End Get
        End Property

        ''' <summary>Once set, Expired stays set, in the state file too; False is ignored.</summary>
        Public Property Expired As Boolean
            Get
                Return mExpired
            End Get
            Set(value As Boolean)
                If Not value OrElse mExpired Then Return
                mExpired = True
                If mStateFile IsNot Nothing Then
                    SyncLock countedInProcess
                        UpdateState(False, True)
                    End SyncLock
                End If
            End Set
        End Property

        Public Function UserData(item As sevLockUserData) As String
            Return String.Empty
        End Function

        ''' <summary>The stand-in keeps no registration data, so there is nothing to remove; the
        ''' trial state is deliberately left alone.</summary>
        Public Sub RemoveData(what As sevLockRemoveData)
        End Sub

        ''' <summary>Refuses every key file: the stand-in cannot be registered.</summary>
        Public Function ReadKeyFile(path As String, flag As Boolean) As Boolean
            Return False
        End Function

        Private Shared Function StateFileFor(appId As String) As String
            Dim root As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
            If String.IsNullOrEmpty(root) Then root = Path.Combine(If(Environment.GetEnvironmentVariable("HOME"), "."), ".sevLock") Else root = Path.Combine(root, "sevLock")
            Dim name As String = If(appId, "")
            For Each c As Char In Path.GetInvalidFileNameChars()
                name = name.Replace(c, "_"c)
            Next
            Return Path.Combine(root, name & ".trial")
        End Function

        ''' <summary>Reads the state file, optionally counts a start and sets the expired flag,
        ''' writes it back. The clock standing before the last start gives the system-time
        ''' error; the last start never moves backwards.</summary>
        Private Sub UpdateState(countStart As Boolean, setExpired As Boolean)
            Directory.CreateDirectory(Path.GetDirectoryName(mStateFile))
            Using fs As FileStream = OpenLocked(mStateFile)
                ' The time is taken inside the lock, so starts that waited for it stay in order.
                Dim nowUtc As DateTime = DateTime.UtcNow
                Dim values As New Dictionary(Of String, String)
                Dim reader As New StreamReader(fs)
                Do
                    Dim line As String = reader.ReadLine()
                    If line Is Nothing Then Exit Do
                    Dim eq As Integer = line.IndexOf("="c)
                    If eq > 0 AndAlso Not line.StartsWith("#") Then values(line.Substring(0, eq).Trim()) = line.Substring(eq + 1).Trim()
                Loop
                Dim firstUtc As DateTime = ReadTime(values, "first", nowUtc)
                Dim lastUtc As DateTime = ReadTime(values, "last", firstUtc)
                Dim count As Integer = 0
                If values.ContainsKey("starts") Then Integer.TryParse(values("starts"), count)
                Dim expired As Boolean = values.ContainsKey("expired") AndAlso values("expired") = "1"

                mErrCode = If(nowUtc < lastUtc, sevLockErrCode.sevLockErrSystemTimeError, CType(0, sevLockErrCode))
                If countStart Then count += 1
                If nowUtc > lastUtc Then lastUtc = nowUtc
                If setExpired Then expired = True
                mFirstUtc = firstUtc : mCount = count : mExpired = expired

                fs.SetLength(0)
                fs.Position = 0
                Dim writer As New StreamWriter(fs)
                writer.WriteLine("# Stand-in sevSoft.sevLock: trial state of " & mAppId & " (times in UTC). Never a licence.")
                writer.WriteLine("first=" & firstUtc.ToString("o", CultureInfo.InvariantCulture))
                writer.WriteLine("last=" & lastUtc.ToString("o", CultureInfo.InvariantCulture))
                writer.WriteLine("starts=" & count.ToString(CultureInfo.InvariantCulture))
                writer.WriteLine("expired=" & If(expired, "1", "0"))
                writer.Flush()
            End Using
        End Sub

        Private Shared Function ReadTime(values As Dictionary(Of String, String), key As String, fallback As DateTime) As DateTime
            Dim t As DateTime
            If values.ContainsKey(key) AndAlso DateTime.TryParse(values(key), CultureInfo.InvariantCulture,
                    DateTimeStyles.AdjustToUniversal Or DateTimeStyles.AssumeUniversal, t) Then Return t
            Return fallback
        End Function

        ' Another process may be updating the same file at this moment: wait a little for it.
        ' FileShare.None guards on Windows; the byte-range lock guards under Mono, which does not
        ' enforce sharing modes across processes.
        Private Shared Function OpenLocked(file As String) As FileStream
            For attempt As Integer = 1 To 100
                Dim fs As FileStream = Nothing
                Try
                    fs = New FileStream(file, FileMode.OpenOrCreate, FileAccess.ReadWrite, FileShare.None)
                    fs.Lock(0, 1)
                    Return fs
                Catch ex As IOException When attempt < 100
                    If fs IsNot Nothing Then fs.Dispose()
                    Threading.Thread.Sleep(50)
                End Try
            Next
            Return Nothing
        End Function

    End Class

End Namespace
