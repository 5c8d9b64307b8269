' Stands in for the RM web service's session resume (frmResume): more of the Partial class RM.
Partial Public Class RM
    ''' <summary>
    ''' Signs in again on the session that sessionID (the session cookie's value) names: "T" when userid
    ''' is the user who signed in on it, pwd is that user's password and the user is not suspended;
    ''' else "F".
    ''' </summary>
    Public Function ResumeSession(ByVal userid As String, ByVal pwd As String, ByVal computerName As String, ByVal sessionID As String) As String
        Dim s As Session = Nothing
        If Not Data.Sessions.TryGetValue(sessionID & "", s) OrElse s.User Is Nothing OrElse Not s.User.ID.Equals(userid, StringComparison.OrdinalIgnoreCase) OrElse
           s.User.Password <> pwd OrElse s.User.HasFlag("SUSPENDED") Then Return "F"
        s.LoggedIn = True
        s.LastSeen = Now
        Return "T"
    End Function
End Class
