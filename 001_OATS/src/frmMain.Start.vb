Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>The order feed's manager; the HKFE and SEHK ones are the globals hkfePMP and stkPMP.</summary>
    Private optPMP As PMPmgr
    ''' <summary>Held while the feeds connect, so a connection reported early waits for its id.</summary>
    Private ReadOnly feedLock As New Object

    ''' <summary>
    ''' Sets the window up from the session that the login loaded: texts, grids and combos, the stocks,
    ''' the settings files, the web panes, the three feeds and the refresh timer.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            AVPrev = New ArrayList
            AVDTList = New ArrayList
            AVAllList = New ArrayList
            tmAmdGrid = New Timers.Timer(5000)

            setText()
            initfgMDEqt2()
            initPrice()
            initfgMDPL2()
            initfgMDAV()
            init5BA()
            initYieldBA()
            initMDPStock()
            initMDPGrid()
            initfgOrder()
            initfgODone()
            initfgSetAC()
            initfgSO()
            initfgStk()
            initfgMiniPositions()
            initfgInputLog()
            cboPrRiskSelAdd()

            ' The feeds first: choosing the first stock subscribes its chain and the stock.
            connectFeeds()
            GetOptCode()
            cboMDSCAdd()
            loadSetEO()
            loadSetAcct()
            loadSO()
            initGloBalVal()
            GetReqList()
            genChart()
            genNews()
            txtAgreement.Text = AgreeMsg

            lblWebservices.Text = rmOATS.Url
            lblHKFEFeedIP.Text = HKFEFeedIP
            lblSEHKFeedIP.Text = SEHKFeedIP
            lblOPTADVIP.Text = OrderFeedIP

            timerRefresh.Interval = 1000
            timerRefresh.Enabled = True
        Catch ex As Exception
            writeErrorLog("frmMain", "frmMain_Load", ex, "", "", True)
        End Try
    End Sub

    ''' <summary>
    ''' The HKFE, SEHK and order feeds (addresses from the guidance page), their updates, connections
    ''' and closes joined to updateFid, PmpConnected and updateStatus; the order feed brings field P1 of
    ''' the user's topic.
    ''' </summary>
    Private Sub connectFeeds()
        hkfePMP = New PMPmgr
        stkPMP = New PMPmgr
        optPMP = New PMPmgr
        For Each m As PMPmgr In {hkfePMP, stkPMP, optPMP}
            AddHandler m.OnMsgReceived, AddressOf updateFid
            AddHandler m.OnConnected, AddressOf feedConnected
            AddHandler m.OnClosed, AddressOf updateStatus
        Next
        SyncLock feedLock
            idxConnID = hkfePMP.StartConnect(HKFEFeedIP, False, True)
            stkConnID = stkPMP.StartConnect(SEHKFeedIP, False, True)
            optConnID = optPMP.StartConnect(OrderFeedIP, False, True)
        End SyncLock

        Dim orders As New PMPtopic
        orders.topicName = "\RealTime\OrderFeed\" & LoginAcct
        orders.fidJson = FieldIdTools.CreateFidJSON(New ArrayList({"P1"}))
        optPMP.SubscribeList(New ArrayList({orders}))
    End Sub

    ''' <summary>
    ''' A feed's connection opened: the feed may tell before StartConnect has handed its id to Load,
    ''' so PmpConnected, which compares the ids, waits for Load's connecting to end (and runs for one
    ''' feed at a time).
    ''' </summary>
    Private Sub feedConnected(ByVal addr As String, ByVal uID As String)
        SyncLock feedLock
            PmpConnected(addr, uID)
        End SyncLock
    End Sub

    ''' <summary>
    ''' The window closed (frmMain_Closing let it): the session ends and so does the program. FormClosed comes
    ''' once the window has left the open forms, which Application.Exit would otherwise ask again.
    ''' </summary>
    Private Sub frmMain_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FormClosed
        Try
            rmOATS.LogOut(LoginAcct)
            For Each m As PMPmgr In {hkfePMP, stkPMP, optPMP}
                If m IsNot Nothing Then m.Dispose()
            Next
        Catch ex As Exception
            writeErrorLog("frmMain", "frmMain_Closed", ex, "", "", False)
        End Try
        Application.Exit()
    End Sub
End Class
