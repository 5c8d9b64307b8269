' Stands in for the trading server's data: the plain files of data\ (README "Server stand-in") and
' what the server keeps while it runs. The classes are Partial so that each job group adds its state
' (orders, fills, positions …) in a file of its own.

''' <summary>
''' A data file of "|"-separated fields. The first line that is neither blank nor a "#" comment names
''' the columns; the first column is the key; the last column takes the rest of the line.
''' </summary>
Public Class Table
    Public ReadOnly Columns As String()
    Public ReadOnly Rows As New List(Of Dictionary(Of String, String))

    Public Sub New(ByVal fileName As String)
        For Each line In File.ReadAllLines(fileName)
            If line.Trim() = "" OrElse line.StartsWith("#") Then Continue For
            If Columns Is Nothing Then
                Columns = line.Split("|"c).Select(Function(c) c.Trim()).ToArray()
                Continue For
            End If
            Dim f = line.Split(New Char() {"|"c}, Columns.Length)
            Dim row As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For i = 0 To Columns.Length - 1
                row(Columns(i)) = If(i < f.Length, f(i).Trim(), "")
            Next
            Rows.Add(row)
        Next
    End Sub

    Public Function Find(ByVal key As String) As Dictionary(Of String, String)
        Return Rows.FirstOrDefault(Function(r) String.Equals(r(Columns(0)), key, StringComparison.OrdinalIgnoreCase))
    End Function
End Class

Partial Public Class User
    Public ID As String
    Public Password As String
    ''' <summary>The words of the flags column, e.g. 2FA, SUSPENDED.</summary>
    Public Flags As String()
    ''' <summary>The 2FA secret (binding code) of a user flagged 2FA.</summary>
    Public Secret As String
    ''' <summary>Set by the first passcode accepted: the user has bound the key app.</summary>
    Public Bound As Boolean
    ''' <summary>Earlier passwords, newest last (ValidatePwd refuses to reuse them).</summary>
    Public ReadOnly OldPasswords As New List(Of String)
    Public ReadOnly Accounts As New List(Of Account)
    Public Row As Dictionary(Of String, String)

    Public Function HasFlag(ByVal flag As String) As Boolean
        Return Flags.Contains(flag, StringComparer.OrdinalIgnoreCase)
    End Function
End Class

Partial Public Class Account
    Public Code As String
    Public User As User
    Public Row As Dictionary(Of String, String)
End Class

''' <summary>One cookie of a client (the proxy's CookieContainer): who signed in on it.</summary>
Partial Public Class Session
    Public ID As String
    ''' <summary>The login number that CheckLogin_2FA answers with.</summary>
    Public Number As Integer
    Public User As User
    Public LoggedIn As Boolean
    ''' <summary>While a 2FA user's login waits for the passcode: the time it must come by.</summary>
    Public PasscodeDue As DateTime
    Public LastSeen As DateTime
End Class

Partial Public Class ServerData
    ''' <summary>The feed topics of the data tables: topic prefix → table name.</summary>
    Public Shared ReadOnly FeedTables As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
        {"\RealTime\HKFEFeed\", "contracts"}, {"\RealTime\SEHKFeed\", "stocks"}}
    Public Const OrderFeed As String = "\RealTime\OrderFeed\"
    ''' <summary>A signed-in session that makes no call for this long no longer counts.</summary>
    Public SessionMinutes As Integer = 20

    Public ReadOnly Folder As String
    Public ReadOnly Tables As New Dictionary(Of String, Table)(StringComparer.OrdinalIgnoreCase)
    Public ReadOnly Users As New Dictionary(Of String, User)(StringComparer.OrdinalIgnoreCase)
    Public ReadOnly Accounts As New Dictionary(Of String, Account)(StringComparer.OrdinalIgnoreCase)
    Public ReadOnly Sessions As New Dictionary(Of String, Session)
    Private lastSession As Integer

    Public Sub New(ByVal folder As String)
        Me.Folder = folder
        For Each name In {"users", "accounts", "contracts", "stocks"}
            Tables(name) = New Table(Path.Combine(folder, name & ".txt"))
        Next
        For Each r In Tables("users").Rows
            Users(r("user")) = New User With {.ID = r("user"), .Password = r("password"), .Secret = r("secret"),
                .Flags = r("flags").Split(New Char() {","c, " "c}, StringSplitOptions.RemoveEmptyEntries), .Row = r}
        Next
        For Each r In Tables("accounts").Rows
            Dim a As New Account With {.Code = r("account"), .User = Users(r("user")), .Row = r}
            Accounts(a.Code) = a
            a.User.Accounts.Add(a)
        Next
    End Sub

    ''' <summary>The whole text of a data file, "" when there is none.</summary>
    Public Function Text(ByVal fileName As String) As String
        Dim p = Path.Combine(Folder, fileName)
        Return If(File.Exists(p), File.ReadAllText(p), "")
    End Function

    Public Function NewSession() As Session
        lastSession += 1
        Dim s As New Session With {.ID = Guid.NewGuid().ToString("N"), .Number = lastSession}
        Sessions(s.ID) = s
        Return s
    End Function

    ''' <summary>The row behind a market-data topic, Nothing for any other topic.</summary>
    Public Function FeedRow(ByVal topic As String) As Dictionary(Of String, String)
        For Each f In FeedTables
            If topic.StartsWith(f.Key, StringComparison.OrdinalIgnoreCase) Then Return Tables(f.Value).Find(topic.Substring(f.Key.Length))
        Next
        Return Nothing
    End Function
End Class
