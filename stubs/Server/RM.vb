' Stands in for the RM web service (proxy WebServ.RM of OATS and the launcher). One instance answers one
' call; every Public instance method is a web method, named and typed as in the proxy. Each job group adds its
' web methods in a file of its own (RM.<group>.vb) as more of this Partial class.

Partial Public Class RM
    Friend Server As TradingServer
    ''' <summary>The caller's session (its cookie); a new one when the call brought none.</summary>
    Friend Session As Session
    ''' <summary>"http://host:port" as the caller addressed this server.</summary>
    Friend BaseUrl As String
    Private Const Sep As String = "~:~"

    Friend ReadOnly Property Data As ServerData
        Get
            Return Server.Data
        End Get
    End Property

    ''' <summary>The user signed in on this session, Nothing when none is.</summary>
    Friend ReadOnly Property LoginUser As User
        Get
            Return If(Session.LoggedIn, Session.User, Nothing)
        End Get
    End Property

    ''' <summary>The newest client version (version.txt), then the address and size of each file in update\.</summary>
    Public Function GetEXEInfoB2B_2() As String
        Dim reply = Data.Text("version.txt").Trim()
        For Each f In New DirectoryInfo(Path.Combine(Data.Folder, "update")).GetFiles().OrderBy(Function(x) x.Name)
            reply &= Sep & BaseUrl & "/update/" & Uri.EscapeDataString(f.Name) & Sep & f.Length
        Next
        Return reply
    End Function

    ''' <summary>
    ''' "F" unknown user or wrong password, "S" suspended, "X" signed in on another live session;
    ''' else "n~:~P" (signed in), "n~:~I" (signed in, but the password has expired: flag EXPIRED), or for a
    ''' 2FA user "n~:~2FA" and, until bound, "~:~code~:~image address".
    ''' </summary>
    Public Function CheckLogin_2FA(ByVal userid As String, ByVal pwd As String, ByVal computerName As String) As String
        Dim u As User = Nothing
        If Not Data.Users.TryGetValue(userid & "", u) OrElse u.Password <> pwd Then Return "F"
        If u.HasFlag("SUSPENDED") Then Return "S"
        If Data.Sessions.Values.Any(Function(s) s IsNot Session AndAlso s.User Is u AndAlso s.LoggedIn AndAlso s.LastSeen > Now.AddMinutes(-Data.SessionMinutes)) Then Return "X"
        Session.User = u
        Session.LoggedIn = Not u.HasFlag("2FA")
        If Session.LoggedIn Then Return Session.Number & Sep & If(u.HasFlag("EXPIRED"), "I", "P")
        Session.PasscodeDue = Now.AddMinutes(5)
        If u.Bound Then Return Session.Number & Sep & "2FA"
        Return Session.Number & Sep & "2FA" & Sep & u.Secret & Sep & BaseUrl & "/2fa/" & u.ID & ".png"
    End Function

    Public Function CheckLoginAuto(ByVal userid As String, ByVal pwd As String, ByVal computerName As String) As String
        Return CheckLogin_2FA(userid, pwd, computerName)
    End Function

    ''' <summary>The key app's name (first line of twofa.txt) and the address of the guide page.</summary>
    Public Function Get2FAGuidingAddress() As String
        Return Data.Text("twofa.txt").Split(ChrW(10))(0).Trim() & Sep & BaseUrl & "/2fa/guide"
    End Function

    ''' <summary>
    ''' "T" passcode right (the login is complete), "F" wrong, "U" wrong and the user has not bound yet,
    ''' "E" no such 2FA user, "S" suspended, "P" no login of this user waits for a passcode on this session.
    ''' </summary>
    Public Function TwoFA_VerifyPasscode(ByVal userID As String, ByVal EnteredCode As String) As String
        Dim u As User = Nothing
        If Not Data.Users.TryGetValue(userID & "", u) OrElse Not u.HasFlag("2FA") Then Return "E"
        If u.HasFlag("SUSPENDED") Then Return "S"
        If Session.User IsNot u OrElse Session.LoggedIn OrElse Now > Session.PasscodeDue Then Return "P"
        If EnteredCode <> Passcode(u.Secret, Now) AndAlso EnteredCode <> Passcode(u.Secret, Now.AddSeconds(-30)) Then Return If(u.Bound, "F", "U")
        u.Bound = True
        Session.LoggedIn = True
        Return "T"
    End Function

    ''' <summary>
    ''' The passcode of a secret at a time: TOTP (RFC 6238) with HMAC-SHA1, 30-second steps, 6 digits,
    ''' the secret's ASCII bytes as the key.
    ''' </summary>
    Public Shared Function Passcode(ByVal secret As String, ByVal time As DateTime) As String
        Dim stepNo = CLng(Math.Floor((time.ToUniversalTime() - New DateTime(1970, 1, 1, 0, 0, 0, DateTimeKind.Utc)).TotalSeconds / 30))
        Dim msg = BitConverter.GetBytes(stepNo)
        If BitConverter.IsLittleEndian Then Array.Reverse(msg)
        Dim h = New HMACSHA1(Encoding.ASCII.GetBytes(secret)).ComputeHash(msg)
        Dim o = h(19) And 15
        Dim bin = (CInt(h(o) And &H7F) << 24) Or (CInt(h(o + 1)) << 16) Or (CInt(h(o + 2)) << 8) Or h(o + 3)
        Return (bin Mod 1000000).ToString("000000")
    End Function

    ''' <summary>"F" unknown user or wrong old password, "R3" the new one is among the last 3, else "T".</summary>
    Public Function ValidatePwd(ByVal userid As String, ByVal Opwd As String, ByVal Npwd As String) As String
        Dim u As User = Nothing
        If Not Data.Users.TryGetValue(userid & "", u) OrElse u.Password <> Opwd Then Return "F"
        If Npwd = u.Password OrElse u.OldPasswords.Skip(u.OldPasswords.Count - 2).Contains(Npwd) Then Return "R3"
        Return "T"
    End Function

    ''' <summary>Changes the password of the user signed in on this session; kept for the server's life.</summary>
    Public Function ChangePwd_2(ByVal userid As String, ByVal Opwd As String, ByVal Npwd As String) As Boolean
        Dim u = LoginUser
        If u Is Nothing OrElse Not u.ID.Equals(userid, StringComparison.OrdinalIgnoreCase) OrElse ValidatePwd(userid, Opwd, Npwd) <> "T" Then Return False
        u.OldPasswords.Add(u.Password)
        u.Password = Npwd
        u.Flags = u.Flags.Where(Function(f) Not f.Equals("EXPIRED", StringComparison.OrdinalIgnoreCase)).ToArray()
        u.Row("pwchanged") = Today.ToString("yyyy-MM-dd")
        Return True
    End Function

    Public Function LogOut(ByVal userid As String) As Object
        If Session.User IsNot Nothing AndAlso Session.User.ID.Equals(userid, StringComparison.OrdinalIgnoreCase) Then
            Session.User = Nothing
            Session.LoggedIn = False
        End If
        Return Nothing
    End Function

    ''' <summary>"T" when a user is signed in on this session (the call itself keeps it alive), else "F".</summary>
    Public Function ExtendSession() As String
        Return If(LoginUser Is Nothing, "F", "T")
    End Function

    ''' <summary>The agreement text of a language (agreement_E.txt, _C, _G).</summary>
    Public Function GetAgreement(ByVal Version As String) As String
        Return Data.Text("agreement_" & Version & ".txt")
    End Function

    ''' <summary>The broadcast messages of a language after the first MsgNo: "text~:~time~:~text~:~time…".</summary>
    Public Function GetMessage(ByVal MsgNo As Integer, ByVal version As String) As String
        Dim p = Path.Combine(Data.Folder, "messages_" & version & ".txt")
        If Not File.Exists(p) Then Return ""
        Dim t As New Table(p)
        Return String.Join(Sep, t.Rows.Skip(MsgNo).Select(Function(r) r("text").Replace("\n", vbLf) & Sep & r("time")))
    End Function

    Public Function GetSystemMsg(ByVal orderNo As Long) As String
        Dim r = New Table(Path.Combine(Data.Folder, "systemmsg.txt")).Find(CStr(orderNo))
        Return If(r Is Nothing, "", r("text"))
    End Function

    ''' <summary>A client's error report: printed on the server's console.</summary>
    Public Function WriteErrorLog(ByVal userid As String, ByVal ErrorMsg As String, ByVal ErrorTime As String) As Object
        Console.WriteLine("Client error [" & userid & " " & ErrorTime & "]: " & ErrorMsg)
        Return Nothing
    End Function
End Class
