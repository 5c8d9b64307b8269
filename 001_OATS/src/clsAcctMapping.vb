' Keeps a two-way lookup between B2B and Poems account IDs, and each record holds both IDs, both
' AE codes and an English name. AddPair stores one record object under both keys, so forward and
' reverse lookups see the same record. When a key is absent, every lookup returns empty strings.
' The Poems AE from the forward lookup is the company code passed to the constructor.
Option Explicit On

Public Class clsAcctMapping
   Private Const DLM As String = "~:~"
   ''' <summary>
   ''' Keyed by B2B ID.
   ''' </summary>
   Private acctMapping As Collections.Hashtable = New Collections.Hashtable
   ''' <summary>
   ''' Keyed by Poems ID, and it holds the same record objects as acctMapping.
   ''' </summary>
   Private reverseMapping As Collections.Hashtable = New Collections.Hashtable
   Private cpyPoemsAE As String

   Private Class clsAcctRecord
      Public B2BID As String
      Public PoemsID As String
      Public B2BAE As String
      Public PoemsAE As String
      Public B2BEngName As String

      Public Sub New(ByVal b2bIDValue As String, ByVal poemsIDValue As String, ByVal b2bAEValue As String, _
                     ByVal poemsAEValue As String, ByVal b2bEngNameValue As String)
         B2BID = b2bIDValue
         PoemsID = poemsIDValue
         B2BAE = b2bAEValue
         PoemsAE = poemsAEValue
         B2BEngName = b2bEngNameValue
      End Sub
   End Class

   Public Sub New(ByVal companyAECode As String)
      cpyPoemsAE = companyAECode
   End Sub

   Public Function GetPoemsID(ByVal b2bID As String) As String
      If acctMapping.ContainsKey(b2bID) Then
         ' Hashtable values are typed Object, so PoemsID is resolved by late binding at run time.
         Return acctMapping(b2bID).PoemsID
      Else
         Return String.Empty
      End If
   End Function

   Public Function GetB2BID(ByVal poemsID As String) As String
      If reverseMapping.ContainsKey(poemsID) Then
         Return reverseMapping(poemsID).B2BID
      Else
         Return String.Empty
      End If
   End Function

   Public Sub GetB2BIDandAE(ByVal poemsID As String, ByRef b2bID As String, ByRef b2bAE As String)
      If reverseMapping.ContainsKey(poemsID) Then
         Dim obj As clsAcctRecord = CType(reverseMapping(poemsID), clsAcctRecord)
         b2bID = obj.B2BID
         b2bAE = obj.B2BAE
      Else
         b2bID = String.Empty
         b2bAE = String.Empty
      End If
   End Sub

   Public Sub GetB2BIdAeName(ByVal poemsID As String, ByRef b2bID As String, ByRef b2bAE As String, ByRef b2bEngName As String)
      If reverseMapping.ContainsKey(poemsID) Then
         Dim obj As clsAcctRecord = CType(reverseMapping(poemsID), clsAcctRecord)
         b2bID = obj.B2BID
         b2bAE = obj.B2BAE
         b2bEngName = obj.B2BEngName
      Else
         b2bID = String.Empty
         b2bAE = String.Empty
         b2bEngName = String.Empty
      End If
   End Sub

   Public Sub GetPoemsIDandAE(ByVal b2bID As String, ByRef poemsID As String, ByRef poemsAE As String)
      If acctMapping.ContainsKey(b2bID) Then
         Dim obj As clsAcctRecord = CType(acctMapping(b2bID), clsAcctRecord)
         poemsID = obj.PoemsID
         ' Takes the constructor's company AE code rather than the record's stored PoemsAE.
         poemsAE = cpyPoemsAE
      Else
         poemsID = String.Empty
         poemsAE = String.Empty
      End If
   End Sub

   Public Sub AddPair(ByVal b2bID As String, ByVal poemsID As String, ByVal b2bAE As String, _
                      ByVal poemsAE As String, ByVal b2bEngName As String)
      Dim obj As clsAcctRecord = New clsAcctRecord(b2bID, poemsID, b2bAE, poemsAE, b2bEngName)
      ' An existing key is overwritten instead of passed to Add, which would throw on a duplicate
      ' key. A record stored earlier under a different Poems ID stays in reverseMapping.
      If acctMapping.ContainsKey(b2bID) Then
         acctMapping(b2bID) = obj
      Else
         acctMapping.Add(b2bID, obj)
      End If

      If reverseMapping.ContainsKey(poemsID) Then
         reverseMapping(poemsID) = obj
      Else
         reverseMapping.Add(poemsID, obj)
      End If
   End Sub
End Class
