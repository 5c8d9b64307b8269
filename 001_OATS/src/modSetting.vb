''' <summary>
''' The settings kept in CONFIG\ beside the program: the language (globeSetting.txt, which the
''' launcher reads too), the account list (ACCOUNT.TXT), the order-entry settings (SETTING.TXT),
''' the stored orders (so.txt) and the position grid's column order (layoutSetting.txt).
''' </summary>
Module modSetting
    ''' <summary>0 English, 1 Traditional Chinese, 2 Simplified Chinese.</summary>
    Public languageChosen As Integer = CInt(Val(readConfig(FILE_GLOBAL).getValue("language")))
    ''' <summary>The saved column order of fgMDAV, read once at start.</summary>
    Public posGridOrder As ArrayList = loadUILayoutSetting()

    Private Function configPath(ByVal file As String) As String
        Return Application.StartupPath & PATH_CONFIG & "\" & file
    End Function

    Private Function readConfig(ByVal file As String) As clsConfigFile
        Dim cfg As New clsConfigFile(configPath(file))
        Try
            If System.IO.File.Exists(configPath(file)) Then cfg.loadFile()
        Catch ex As Exception
            writeErrorLog("modSetting", "readConfig", ex, file, "", False)
        End Try
        Return cfg
    End Function

    Private Sub writeConfig(ByVal file As String, ByVal lines As IEnumerable(Of String))
        Try
            Directory.CreateDirectory(Application.StartupPath & PATH_CONFIG)
            System.IO.File.WriteAllLines(configPath(file), lines)
        Catch ex As Exception
            writeErrorLog("modSetting", "writeConfig", ex, file, "", False)
        End Try
    End Sub

    ''' <summary>
    ''' Writes the language as the first line of globeSetting.txt and keeps the launcher's lines
    ''' after it in their order.
    ''' </summary>
    Public Sub saveGlobalSettings()
        Dim lines As New List(Of String)({"language=" & languageChosen})
        If System.IO.File.Exists(configPath(FILE_GLOBAL)) Then
            lines.AddRange(System.IO.File.ReadAllLines(configPath(FILE_GLOBAL)).Where(Function(l) Not l.Trim.StartsWith("language=")))
        End If
        writeConfig(FILE_GLOBAL, lines)
    End Sub

    ''' <summary>
    ''' Reads the account list that the Settings tab saves (alias, code, telephone in UTF-16 comma
    ''' text) into uAcctCollection (keyed by code) and uAcctAliasCollection (alias -> code); rows
    ''' without a code are skipped and the first row of a code or alias wins. Without the file the
    ''' list keeps the session's accounts.
    ''' </summary>
    Public Sub loadSetAcctFile()
        If Not System.IO.File.Exists(configPath(FILE_ACCOUNT)) Then Exit Sub
        uAcctCollection = New Collection
        uAcctAliasCollection = New Collection
        Try
            Using p As New FileIO.TextFieldParser(configPath(FILE_ACCOUNT), System.Text.Encoding.Unicode)
                p.SetDelimiters(",")
                Do Until p.EndOfData
                    Dim f() As String = p.ReadFields()
                    If f IsNot Nothing AndAlso f.Length > 1 AndAlso f(1).Length > 0 Then
                        Dim a As New clsAccount(f(1), f(0), IIf(f.Length > 2, f(2), ""))
                        If Not uAcctCollection.Contains(a.AcctCode) Then uAcctCollection.Add(a, a.AcctCode)
                        If a.ACAlias.Length > 0 AndAlso Not uAcctAliasCollection.Contains(a.ACAlias) Then uAcctAliasCollection.Add(a.AcctCode, a.ACAlias)
                    End If
                Loop
            End Using
        Catch ex As Exception
            writeErrorLog("modSetting", "loadSetAcctFile", ex, "", "", False)
        End Try
    End Sub

    Public Sub saveSetEO(ByVal qty As Long, ByVal popup As Boolean, ByVal sound As Boolean, ByVal lockPoint As Boolean, ByVal lockPercent As Boolean, ByVal point As Double, ByVal percent As Double, ByVal fillQty As Boolean, ByVal startList As Integer)
        writeConfig(FILE_SETTING, {"DefQty=" & qty, "DnPopup=" & popup, "DnSound=" & sound, "lockWarnPoint=" & lockPoint, "lockWarnPercent=" & lockPercent,
                                   "warnPoint=" & point, "warnPercent=" & percent, "SetQty=" & fillQty, "StartUpList=" & startList})
    End Sub

    ''' <summary>Without the file the settings keep their values.</summary>
    Public Sub loadSetEOFile()
        Dim cfg As clsConfigFile = readConfig(FILE_SETTING)
        If cfg.keyCount = 0 Then Exit Sub
        Try
            DefQty = CLng(cfg.getValue("DefQty"))
            DnPopup = CBool(cfg.getValue("DnPopup"))
            DnSound = CBool(cfg.getValue("DnSound"))
            lockWarnPoint = CBool(cfg.getValue("lockWarnPoint"))
            lockWarnPercent = CBool(cfg.getValue("lockWarnPercent"))
            warnPoint = CDbl(cfg.getValue("warnPoint"))
            warnPercent = CDbl(cfg.getValue("warnPercent"))
            SetQty = CBool(cfg.getValue("SetQty"))
            StartUpList = CInt(cfg.getValue("StartUpList"))
            QtyEOQty = DefQty
        Catch ex As Exception
            writeErrorLog("modSetting", "loadSetEOFile", ex, "", "", False)
        End Try
    End Sub

    ''' <summary>One stored order a line, its fields joined by DELIMITER.</summary>
    Public Sub writeSOFile()
        Dim lines As New List(Of String)
        For Each o As clsStoredOrder In storedOrderList
            lines.Add(String.Join(DELIMITER, {o.Acct, o.OCont, CStr(o.OPrice), CStr(o.OQty), CStr(o.OBuySell), CStr(o.OOC), CStr(o.Fired), o.myKey, CStr(o.CoverPut), CStr(o.OrderFlag)}))
        Next
        writeConfig(FILE_SO, lines)
    End Sub

    Public Sub loadSOFile()
        storedOrderList.Clear()
        If Not System.IO.File.Exists(configPath(FILE_SO)) Then Exit Sub
        Try
            For Each line As String In System.IO.File.ReadAllLines(configPath(FILE_SO))
                Dim f() As String = Split(line, DELIMITER)
                If f.Length >= 10 Then
                    storedOrderList.Add(New clsStoredOrder With {.Acct = f(0), .OCont = f(1), .OPrice = CDbl(f(2)), .OQty = CInt(f(3)), .OBuySell = CInt(f(4)), .OOC = CInt(f(5)),
                                                                 .Fired = CBool(f(6)), .myKey = f(7), .CoverPut = CBool(f(8)), .OrderFlag = CInt(f(9))})
                End If
            Next
        Catch ex As Exception
            writeErrorLog("modSetting", "loadSOFile", ex, "", "", False)
        End Try
    End Sub

    ''' <summary>The column order as one comma-separated line; an empty list restores the default.</summary>
    Public Sub SaveUILayoutSetting(ByVal colOrder As ArrayList)
        writeConfig(FILE_LAYOUT, {String.Join(",", colOrder.ToArray())})
    End Sub

    Friend Function loadUILayoutSetting() As ArrayList
        Dim order As New ArrayList
        Try
            If System.IO.File.Exists(configPath(FILE_LAYOUT)) Then
                For Each s As String In System.IO.File.ReadAllText(configPath(FILE_LAYOUT)).Split({","c, ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
                    order.Add(CInt(s))
                Next
            End If
        Catch ex As Exception
            order.Clear()
            writeErrorLog("modSetting", "loadUILayoutSetting", ex, "", "", False)
        End Try
        Return order
    End Function

    ''' <summary>
    ''' Sends the user's three contract groups to the server: groups separated by "~%~", the
    ''' "call / put" entries of a group by DELIMITER.
    ''' </summary>
    Public Sub saveUserDefinedContracts(ByVal combinationID As Integer)
        Try
            Dim groups As New List(Of String)
            For Each g As ArrayList In userDefinedContracts
                groups.Add(String.Join(DELIMITER, g.ToArray()))
            Next
            rmOATS.SetDefinedGroup(String.Join("~%~", groups), LoginAcct)
        Catch ex As Exception
            writeErrorLog("modSetting", "saveUserDefinedContracts", ex, "group " & combinationID, "", True)
        End Try
    End Sub
End Module
