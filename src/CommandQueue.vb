' Runs network and launch requests for worksheet cells on one background thread and passes their
' results back toward the sheet. Callers build an ActionRequestElements and pass it to Add, which
' numbers it, lists it in MainForm's active task list and signals manEvt_ProcessCommandStart. The
' worker in ProcessCommand then takes requests one at a time in arrival order and dispatches them
' by RequestType. The ping and lookup handlers raise ProcessReportType, whose handler either
' queues each ping reply into theClsCMDQueue for the UI side or writes a result through the add-in
' instance. Ping settings live in Shared fields, so every instance sees the same values, and
' Dispose stops the worker and wakes any pending wait.
Option Explicit On
Option Strict On
Imports System
Imports System.Net.NetworkInformation  'PingOptions, Ping, PingReply
Imports System.Threading               'ManualResetEvent, Mutex, Thread

<System.ComponentModel.LicenseProvider(GetType(Licensing.ActivationLicenseProvider))> _
Public Class CommandQueue : Implements IDisposable
  ''' <summary>
  ''' Values follow declaration order from 0, and None is an alias of _NONE_, so both are 12 and
  ''' MINI_PING continues at 13. ProcessCommand acts only on Ping, MINI_PING, NsLookup, the two
  ''' window types and the five launch types; any other value is dequeued and removed from the
  ''' active list with no action.
  ''' </summary>
  Public Enum enum_RequestType
    Ping              '0
    cmdQueue_PingEnd         '1
    NsLookup              '2
    cmdQueue_Begin          '3
    cmdQueue_End          '4
    PingContinousInWindow   '5
    TraceRouteInWindow      '6
    launch_http           '7
    launch_https            '8
    launch_ssh              '9
    launch_telnet           '10
    launch_rdp              '11
    _NONE_                  '12
    None = _NONE_           '12
    MINI_PING               '13
  End Enum
  ''' <summary>
  ''' Carries one request and, as it runs, its results. Being a structure, it is copied on every
  ''' ByVal call and when stored in ActionRequest or an Object array, so the statistics thePing
  ''' fills in reach others only through the copies it passes to ProcessReportType.
  ''' </summary>
  Public Structure ActionRequestElements
    Dim RequestType As enum_RequestType
    Dim theSheetReference As Microsoft.Office.Interop.Excel.Worksheet
    Dim srcCellAddress As String
    Dim srcCellData As String
    Dim b_IsDemoOutput As Boolean
    Dim RequestThreadID As Integer
    Dim pRepeat_Count As Integer
    Dim pRepeat_Count_Doing As Integer
    ''' <summary>
    ''' thePing narrows this and pPacket_TimeOut_MS_gt_500 with CInt, so a value above
    ''' Integer.MaxValue raises OverflowException, which ProcessCommand reports as a results line.
    ''' </summary>
    Dim pRepeat_WaitTime_MS As Long
    Dim pPacket_Buffer() As Byte
    Dim pPacket_TimeOut_MS_gt_500 As Long
    Dim pPacket_Opts As PingOptions
    Dim pPacket_Opts_TTL As Integer
    Dim pPacket_Opts_DontFrag As Boolean
    Dim pResultsData As String
    Dim pResultsDataComposit As String
    Dim pResultError As Boolean
    Dim pResultErrorMessage As String
    Dim pResultHostNameLookup As String
    Dim pUserAborted As Boolean
    Dim pUserGaveUp As Boolean
    Dim m_pingStartTime As DateTime
    Dim m_pingFinishTime As DateTime
    Dim m_pingLapseTime As TimeSpan
    Dim m_strIP As String
    Dim m_BufferLengthSend As Integer
    Dim m_BufferLengthRecieved As Integer
    Dim m_lngRetries As Integer
    Dim m_numGood As Integer
    Dim m_numBad As Integer
    ''' <summary>
    ''' thePing starts m_minTime at Long.MaxValue so the first successful reply always replaces it,
    ''' and sets it back to 0 when no reply succeeded.
    ''' </summary>
    Dim m_maxTime As Long
    Dim m_minTime As Long
    ''' <summary>
    ''' Holds the sum of round-trip times while pinging and becomes the mean only at the end; for
    ''' example, 10, 20 and 30 ms give 60, then 20.
    ''' </summary>
    Dim m_average As Double
    Dim m_PercentSuccess As Double
    Dim lookup_StartTime As DateTime
    Dim lookup_ResultError As Boolean
    Dim lookup_ResultErrorMessage As String
    Dim RangeOfInterest As Microsoft.Office.Interop.Excel.Range
    Dim ReportType As enum_ReportType
    Dim ExtendedParms As Object
    ''' <summary>
    ''' A request for the cell rng of sheet; cellData is the cell's text (the host to work on).
    ''' </summary>
    Public Sub New(ByVal sheet As Microsoft.Office.Interop.Excel.Worksheet, ByVal rng As Microsoft.Office.Interop.Excel.Range,
                   ByVal reportType As enum_ReportType, ByVal cellData As String, ByVal requestType As enum_RequestType,
                   ByVal extendedParms As Object)
      theSheetReference = sheet
      RangeOfInterest = rng
      Me.ReportType = reportType
      srcCellData = cellData
      Me.RequestType = requestType
      Me.ExtendedParms = extendedParms
      ' With no range, srcCellAddress stays Nothing, and Add copies it into the active task list
      ' as is.
      If rng IsNot Nothing Then srcCellAddress = rng.Address
    End Sub
  End Structure
  ''' <summary>
  ''' One entry of the output queue; its port value is {PingReply or Nothing, ActionRequestElements}.
  ''' </summary>
  Public Class mideria_q_node_InteropBundle
    Public mideria_q_node_InteropBundle_PortValue As Object()
  End Class
  ''' <summary>
  ''' Signature of ProcessReportType; ReqID is an Object so thePing can pass the PingReply itself,
  ''' which reportFromWorkerThread forwards as the first element of the output node.
  ''' </summary>
  Delegate Sub CommandHandler(ByVal request As ActionRequestElements, ByVal ReqID As Object, ByVal reportType As enum_ReportType)
  Shared bzPingStats_ReqID As List(Of Integer) = New List(Of Integer)
  Private myMutexProcessCommand As Mutex
  ''' <summary>
  ''' Shared, so every instance signals the one worker; it stays set while requests remain, and
  ''' ProcessCommand resets it when it finds the queue empty.
  ''' </summary>
  Public Shared manEvt_ProcessCommandStart As ManualResetEvent = New ManualResetEvent(False)
  Private mythreadProcessCommand As Thread
  ''' <summary>
  ''' A 1-based Visual Basic Collection of boxed ActionRequestElements, read and changed only inside
  ''' SyncLock ActionRequest.
  ''' </summary>
  Public Shared ActionRequest As Collection = New Collection
  ''' <summary>
  ''' Only the first constructed instance starts the worker thread; Dispose clears this so a later
  ''' instance can start another.
  ''' </summary>
  Shared hasBeenLaunched As Boolean
  Private ipFunctions As class_MIDERIA_IP_FUNCTIONS
  ''' <summary>
  ''' The app and section of the stored settings, as StartupProcess1 reads them.
  ''' </summary>
  Public Const C_SETTINGS_APP As String = "cpm_garnolor"
  Public Const C_SETTINGS_SECTION As String = "settings"
  ''' <summary>
  ''' Last number handed out by Add; Interlocked.Increment makes the first request 1 and keeps
  ''' numbers unique across threads.
  ''' </summary>
  Shared lastRequestThreadID As Integer
  Private mMaxOutStandingRequests As Integer
  ''' <summary>
  ''' Set only by Dispose; the worker loop, TimerWait and the error report all check it.
  ''' </summary>
  Private stopping As Boolean
  ''' <summary>
  ''' Ends a TimerWait either when its timer fires or when Dispose sets it early.
  ''' </summary>
  Private ReadOnly waitDone As New ManualResetEvent(False)
  Public Sub New()
    myMutexProcessCommand = New Mutex()
    ipFunctions = New class_MIDERIA_IP_FUNCTIONS()
    ' Each instance handles its own raised events, so reports from thePing, theNsLookup and
    ' ReportNow all reach reportFromWorkerThread on the raising thread.
    AddHandler ProcessReportType, AddressOf reportFromWorkerThread
    If Not hasBeenLaunched Then
      hasBeenLaunched = True
      ' As a background thread, it does not keep the process alive if Dispose is never called.
      mythreadProcessCommand = New Thread(AddressOf ProcessCommand) With {.IsBackground = True, .Name = "CommandQueue"}
      mythreadProcessCommand.Start()
    End If
  End Sub
  Public ReadOnly Property ActionRequestCount() As Integer
    Get
      SyncLock ActionRequest
        Return ActionRequest.Count
      End SyncLock
    End Get
  End Property
  ''' <summary>
  ''' Setting True empties both the pending queue and MainForm's active task list; False is ignored.
  ''' A request the worker has already taken still runs, and its later removal from the task list
  ''' simply finds no match.
  ''' </summary>
  Public WriteOnly Property ActionRequestClear As Boolean
    Set(ByVal value As Boolean)
      If Not value Then Return
      SyncLock ActionRequest
        ActionRequest.Clear()
      End SyncLock
      SyncLock MainForm.theActiveTaskList
        MainForm.theActiveTaskList.Clear()
      End SyncLock
    End Set
  End Property

  Public Property appl_MaxOutStandingRequests() As Integer
    Get
      Return mMaxOutStandingRequests
    End Get
    Set(value As Integer)
      mMaxOutStandingRequests = value
    End Set
  End Property
  Private myPingOptions As PingOptions
  ''' <summary>
  ''' Shared, so a value set through any instance is seen by all. thePing reads setGiveupOnTimeouts
  ''' and setGiveupOnTimeoutsValue directly rather than from the request.
  ''' </summary>
  Shared setGiveupOnTimeoutsValue As Integer = 3
  Shared setGiveupOnTimeouts As Boolean = True
  Public Property ping_GiveUpOnTimeouts_Value() As Integer
    Get
      Return setGiveupOnTimeoutsValue
    End Get
    Set(value As Integer)
      setGiveupOnTimeoutsValue = value
    End Set
  End Property
  Public Property ping_GiveUpOnTimeouts_checked As Boolean
    Get
      Return setGiveupOnTimeouts
    End Get
    Set(value As Boolean)
      setGiveupOnTimeouts = value
    End Set
  End Property
  Shared setRepeatCount As Integer = 5
  Public Property ping_behavior_RepeatCount As Integer
    Get
      Return setRepeatCount
    End Get
    Set(value As Integer)
      setRepeatCount = value
    End Set
  End Property
  Shared setRepeatTimeWait As Integer = 1000
  Public Property ping_behavior_RepeatTimeWait As Integer
    Get
      Return setRepeatTimeWait
    End Get
    Set(value As Integer)
      setRepeatTimeWait = value
    End Set
  End Property
  Shared setPacketTimeOut As Integer = 1000 ' milliSeconds

  Public Property ping_behavior_PacketTimeOut() As Integer
    Get
      Return setPacketTimeOut
    End Get
    Set(value As Integer)
      setPacketTimeOut = value
    End Set
  End Property
  Shared setOptionTTL As Integer = 128
  Public Property ping_behavior_OptionTTL() As Integer
    Get
      Return setOptionTTL
    End Get
    Set(value As Integer)
      setOptionTTL = value
    End Set
  End Property
  Shared setOptionFragment As Boolean = False
  Public Property ping_behavior_OptionDontFragment() As Boolean
    Get
      Return setOptionFragment
    End Get
    Set(value As Boolean)
      setOptionFragment = value
    End Set
  End Property

  ''' <summary>
  ''' Nothing until set; independently, thePing gives any request without a buffer a 32-byte zero
  ''' buffer.
  ''' </summary>
  Shared byte_Buffer() As Byte
  Public Property ping_behavior_Buffer As Byte()
    Get
      Return byte_Buffer
    End Get
    Set(value As Byte())
      byte_Buffer = value
    End Set
  End Property
  ''' <summary>
  ''' Milliseconds that Dispose waits for the worker thread to end.
  ''' </summary>
  Shared intgl_Thread_Abort As Integer = 50
  Public WriteOnly Property setTHREADABORT As Integer
    Set(value As Integer)
      intgl_Thread_Abort = value
    End Set
  End Property
  ''' <summary>
  ''' True sets the worker's start event and False resets it; Add and ProcessCommand both use it.
  ''' </summary>
  Public WriteOnly Property setProcessCommandStart As Boolean
    Set(value As Boolean)
      If value Then
        manEvt_ProcessCommandStart.Set()
      Else
        manEvt_ProcessCommandStart.Reset()
      End If
    End Set
  End Property
  Private Event ProcessReportType As CommandHandler
  ''' <summary>
  ''' Queues the request behind the others, lists it among the active tasks and wakes the worker.
  ''' </summary>
  Public Sub Add(ByVal request As ActionRequestElements)
    ' The number is set on the local copy before both the task list entry and the queued copy are
    ' made, so ProcessCommand can later find this entry by the same number.
    request.RequestThreadID = Interlocked.Increment(lastRequestThreadID)
    SyncLock MainForm.theActiveTaskList
      MainForm.theActiveTaskList.Add(New DisplayListData With {.srcCellAddress = request.srcCellAddress,
                                     .srcCellData = request.srcCellData, .StartTime = DateTime.Now,
                                     .RequestThreadID = request.RequestThreadID})
    End SyncLock
    SyncLock ActionRequest
      ActionRequest.Add(request)
    End SyncLock
    ' The event is signalled after the lock is released. The worker resets it only while holding
    ' the lock and seeing an empty queue, so a request added after that reset still wakes it.
    setProcessCommandStart = True
  End Sub

  ''' <summary>
  ''' The worker's loop: takes the requests in order and hands each to its method; an aborted one is
  ''' skipped. Sleeps while the queue is empty, ends when the queue is disposed.
  ''' </summary>
  Public Sub ProcessCommand()
    Do
      ' Blocks while the event is reset; Dispose sets it so a sleeping worker wakes and sees
      ' stopping.
      manEvt_ProcessCommandStart.WaitOne()
      If stopping Then Exit Do
      Dim request As ActionRequestElements = Nothing
      Dim found As Boolean = False
      SyncLock ActionRequest
        If ActionRequest.Count > 0 Then
          ' Index 1 is the oldest entry because Collection is 1-based, so requests run in the
          ' order Add queued them.
          request = CType(ActionRequest(1), ActionRequestElements)
          ActionRequest.Remove(1)
          found = True
        Else
          ' Resetting here under the lock puts the worker to sleep until the next Add; Continue
          ' then returns to WaitOne.
          setProcessCommandStart = False
        End If
      End SyncLock
      If Not found Then Continue Do
      ' pUserAborted is read from the queued copy, so it takes effect only if it was set before
      ' Add queued the request.
      If Not request.pUserAborted Then
        ' The mutex is held only around the handler and released in Finally, so a handler that
        ' throws does not leave it owned.
        myMutexProcessCommand.WaitOne()
        Try
          Select Case request.RequestType
            Case enum_RequestType.Ping, enum_RequestType.MINI_PING : thePing(request)
            Case enum_RequestType.NsLookup : theNsLookup(request)
            Case enum_RequestType.PingContinousInWindow : pingContinousInWindow(request)
            Case enum_RequestType.TraceRouteInWindow : TraceRouteInWindow(request)
            Case enum_RequestType.launch_http : launch_http(request)
            Case enum_RequestType.launch_https : launch_https(request)
            Case enum_RequestType.launch_ssh : launch_ssh(request)
            Case enum_RequestType.launch_telnet : launch_telnet(request)
            Case enum_RequestType.launch_rdp : launch_rdp(request)
          End Select
        Catch ex As Exception
          ' Unexpected exceptions are shown as one results line prefixed with the host text;
          ' during Dispose they are dropped.
          If Not stopping Then ReportLine(request.srcCellData & ": " & ex.Message)
        Finally
          myMutexProcessCommand.ReleaseMutex()
        End Try
      End If
      SyncLock MainForm.theActiveTaskList
        ' Walks backward because Collection.Remove shifts later items down, and going forward
        ' would skip the entry after each one removed. This also runs for aborted and unhandled
        ' request types, so every taken request leaves the task list.
        For i As Integer = MainForm.theActiveTaskList.Count To 1 Step -1
          If CType(MainForm.theActiveTaskList(i), DisplayListData).RequestThreadID = request.RequestThreadID Then MainForm.theActiveTaskList.Remove(i)
        Next
      End SyncLock
    Loop Until stopping
  End Sub

  ''' <summary>
  ''' Hands the request to reportFromWorkerThread at once, on the caller's thread; the sheet actions
  ''' (RemoveComments, RemoveShading, RemoveFontColor, TrimClean) take this way.
  ''' </summary>
  Public Sub ReportNow(ByVal request As ActionRequestElements, ByVal reportType As enum_ReportType)
    RaiseEvent ProcessReportType(request, request.RequestThreadID, reportType)
  End Sub
  ''' <summary>
  ''' Values run 0 to 11 in declaration order. The delegate above can use this type before its
  ''' declaration because Visual Basic allows forward references within a class.
  ''' </summary>
  Public Enum enum_ReportType
    Ping_OnePingDone
    Ping_SummaryEnd
    NsLookup_OneNslookupDone
    RemoveComments
    RemoveShading
    RemoveFontColor
    TrimClean
    IMMEDIATE
    ToWKSheet
    ToMBox
    ToMBox02
    _NONE_
  End Enum
  Public Sub launch_http(ByVal request As ActionRequestElements)
    launch_program("HTTP", request.srcCellData, "", "http://{0}")
  End Sub

  Public Sub launch_https(ByVal request As ActionRequestElements)
    launch_program("HTTPS", request.srcCellData, "", "https://{0}")
  End Sub

  Public Sub launch_telnet(ByVal request As ActionRequestElements)
    launch_program("TELNET", request.srcCellData, "telnet.exe", "{0}")
  End Sub

  Public Sub launch_ssh(ByVal request As ActionRequestElements)
    ' With the defaults, host srv1 starts the named client with the arguments -ssh srv1.
    launch_program("SSH", request.srcCellData, "putty.exe", "-ssh {0}")
  End Sub

  Public Sub launch_rdp(ByVal request As ActionRequestElements)
    ' With the defaults, host srv1 gives mstsc.exe /v:srv1.
    launch_program("RDP", request.srcCellData, "mstsc.exe", "/v:{0}")
  End Sub
  Public Sub pingContinousInWindow(ByVal request As ActionRequestElements)
    ' ping -t keeps running until its window is closed, so this request ends as soon as the
    ' process starts, not when pinging stops.
    launch_program("PING", request.srcCellData, "ping.exe", "-t {0}")
  End Sub
  Public Sub TraceRouteInWindow(ByVal request As ActionRequestElements)
    launch_program("TRACERT", request.srcCellData, "tracert.exe", "{0}")
  End Sub
  ''' <summary>
  ''' Starts the program stored for kind (kind_Program, kind_Arguments with {0} for the host, and
  ''' kind_LaunchMode: program, cmd or URI), or the usual Windows program when none is stored. An
  ''' empty program opens the arguments as a URL.
  ''' </summary>
  Public Shared Function launch_program(ByVal kind As String, ByVal host As String, ByVal defaultProgram As String, ByVal defaultArguments As String) As Process
    ' Each setting falls back to the caller's default when nothing is stored under its key, such
    ' as RDP_Program for kind RDP.
    Dim program As String = GetSetting(C_SETTINGS_APP, C_SETTINGS_SECTION, kind & "_Program", defaultProgram)
    ' The argument pattern uses {0} for the host; a pattern with another placeholder such as {1}
    ' makes String.Format throw FormatException.
    Dim arguments As String = String.Format(GetSetting(C_SETTINGS_APP, C_SETTINGS_SECTION, kind & "_Arguments", defaultArguments), host)
    Select Case GetSetting(C_SETTINGS_APP, C_SETTINGS_SECTION, kind & "_LaunchMode", "program")
      Case "URI"
        Return Process.Start(New ProcessStartInfo(kind.ToLowerInvariant() & "://" & host) With {.UseShellExecute = True})
      Case "cmd"
        ' /k keeps the console open after the command ends; the program is quoted so paths with
        ' spaces work, while the arguments are passed as they stand.
        Return Process.Start("cmd.exe", "/k """ & program & """ " & arguments)
      Case Else
        If program = "" Then Return Process.Start(New ProcessStartInfo(arguments) With {.UseShellExecute = True})
        Return Process.Start(New ProcessStartInfo(program, arguments) With {.UseShellExecute = False})
    End Select
  End Function
  ''' <summary>
  ''' Pings the request's host pRepeat_Count times and keeps the statistics in the request; reports
  ''' each reply and, at the end, the summary. Gives up after setGiveupOnTimeoutsValue timeouts in a
  ''' row when setGiveupOnTimeouts is on; a host that does not resolve is a reported error.
  ''' </summary>
  Public Sub thePing(ByVal request As ActionRequestElements)
    ' request is a copy, so everything set here reaches the sheet only through the events raised
    ' below.
    request.m_pingStartTime = DateTime.Now
    request.m_minTime = Long.MaxValue
    Dim timeoutsInARow As Integer = 0
    Try
      Dim addresses As System.Net.IPAddress() = System.Net.Dns.GetHostAddresses(request.srcCellData)
      ' Prefers the first IPv4 address and falls back to the first address of any family, such as
      ' IPv6.
      Dim target As System.Net.IPAddress = addresses.FirstOrDefault(Function(a) a.AddressFamily = System.Net.Sockets.AddressFamily.InterNetwork)
      If target Is Nothing Then target = addresses(0)
      request.m_strIP = target.ToString()
      request.pPacket_Opts = New PingOptions(request.pPacket_Opts_TTL, request.pPacket_Opts_DontFrag)
      If request.pPacket_Buffer Is Nothing Then request.pPacket_Buffer = New Byte(31) {}
      request.m_BufferLengthSend = request.pPacket_Buffer.Length
      Using pinger As New Ping()
        For i As Integer = 1 To request.pRepeat_Count
          ' Waits only between pings, not before the first; a Dispose during the wait ends the run
          ' early, and the summary is still reported.
          If i > 1 AndAlso Not TimerWait(CInt(request.pRepeat_WaitTime_MS)) Then Exit For
          request.pRepeat_Count_Doing = i
          Dim reply As PingReply = pinger.Send(target, CInt(request.pPacket_TimeOut_MS_gt_500), request.pPacket_Buffer, request.pPacket_Opts)
          If reply.Status = IPStatus.Success Then
            request.m_numGood += 1
            request.m_maxTime = Math.Max(request.m_maxTime, reply.RoundtripTime)
            request.m_minTime = Math.Min(request.m_minTime, reply.RoundtripTime)
            request.m_average += reply.RoundtripTime
            request.m_BufferLengthRecieved = If(reply.Buffer Is Nothing, 0, reply.Buffer.Length)
            timeoutsInARow = 0
          Else
            request.m_numBad += 1
            ' Only TimedOut counts toward giving up, and only a success resets the run; other
            ' failures count as lost without changing it. With a limit of 3, the sequence timeout,
            ' timeout, unreachable, timeout stops after the fourth ping.
            If reply.Status = IPStatus.TimedOut Then timeoutsInARow += 1
          End If
          ' The reply is passed as ReqID, so reportFromWorkerThread queues {reply, request}, where
          ' the request is a copy carrying the counts as of this ping.
          RaiseEvent ProcessReportType(request, reply, enum_ReportType.Ping_OnePingDone)
          If setGiveupOnTimeouts AndAlso timeoutsInARow >= setGiveupOnTimeoutsValue Then
            request.pUserGaveUp = True
            Exit For
          End If
        Next
      End Using
    Catch ex As Exception When TypeOf ex Is System.Net.Sockets.SocketException OrElse TypeOf ex Is PingException OrElse TypeOf ex Is ArgumentException
      request.pResultError = True
      request.pResultErrorMessage = If(ex.InnerException, ex).Message
    End Try
    ' For example, replies of 10, 20 and 30 ms plus one loss give an average of 60 / 3 = 20, 4
    ' retries and 75% success. With no success, min falls back to 0, and with no ping sent the
    ' percentage stays 0.
    If request.m_numGood > 0 Then request.m_average /= request.m_numGood Else request.m_minTime = 0
    request.m_lngRetries = request.m_numGood + request.m_numBad
    If request.m_lngRetries > 0 Then request.m_PercentSuccess = 100.0 * request.m_numGood / request.m_lngRetries
    request.m_pingFinishTime = DateTime.Now
    request.m_pingLapseTime = request.m_pingFinishTime - request.m_pingStartTime
    RaiseEvent ProcessReportType(request, Nothing, enum_ReportType.Ping_SummaryEnd)
  End Sub
  ''' <summary>
  ''' Looks a name up forward (its addresses) or an address in reverse (its name) into
  ''' pResultHostNameLookup; a failure sets lookup_ResultError and its message.
  ''' </summary>
  Public Sub theNsLookup(ByVal request As ActionRequestElements)
    request.lookup_StartTime = DateTime.Now
    Dim address As System.Net.IPAddress = Nothing
    Try
      ' A cell holding an address gets a reverse lookup to one name; anything else resolves to all
      ' its addresses, joined with a comma and a space.
      If System.Net.IPAddress.TryParse(request.srcCellData, address) Then
        request.pResultHostNameLookup = System.Net.Dns.GetHostEntry(address).HostName
      Else
        request.pResultHostNameLookup = String.Join(", ", System.Net.Dns.GetHostAddresses(request.srcCellData).Select(Function(a) a.ToString()))
      End If
    Catch ex As Exception When TypeOf ex Is System.Net.Sockets.SocketException OrElse TypeOf ex Is ArgumentException
      request.lookup_ResultError = True
      request.lookup_ResultErrorMessage = ex.Message
    End Try
    ' Raised on success and failure alike, so every lookup writes a result.
    RaiseEvent ProcessReportType(request, Nothing, enum_ReportType.NsLookup_OneNslookupDone)
  End Sub
  ''' <summary>
  ''' Ends a TimerWait.
  ''' </summary>
  Public Sub TimerMethod(ByVal state As Object)
    waitDone.Set()
  End Sub
  ''' <summary>
  ''' Waits waitTime ms; False when the queue was disposed during the wait.
  ''' </summary>
  Public Function TimerWait(ByVal waitTime As Integer) As Boolean
    ' Reset comes before the stopping check, so a Set left over from a previous wait cannot end
    ' this one at once; a Dispose after the check sets the event again and still wakes the wait.
    waitDone.Reset()
    If stopping Then Return False
    ' A one-shot timer: the Infinite period prevents repeats, and a negative wait becomes 0 and
    ' fires at once. Disposing the timer after the wait keeps it from firing later.
    Using t As New Timer(AddressOf TimerMethod, Nothing, Math.Max(waitTime, 0), Timeout.Infinite)
      waitDone.WaitOne()
    End Using
    ' True means the full time passed; False tells thePing to stop pinging.
    Return Not stopping
  End Function
  ''' <summary>
  ''' Runs on whichever thread raised the event: the worker for pings and lookups, or the caller of
  ''' ReportNow for the sheet actions, which use cell directly.
  ''' </summary>
  Private Sub reportFromWorkerThread(ByVal request As ActionRequestElements, ByVal reqID As Object, ByVal reportType As enum_ReportType)
    Dim cell As Microsoft.Office.Interop.Excel.Range = request.RangeOfInterest
    Select Case reportType
      Case enum_ReportType.Ping_OnePingDone
        ' Here reqID is the PingReply from thePing, which gives the node {reply, request} that
        ' enQueue keeps as is.
        theClsCMDQueue.GetInstance.enQueue(New Object() {reqID, request})
      Case enum_ReportType.Ping_SummaryEnd
        Dim summary As String
        If request.pResultError Then
          summary = request.srcCellData & ": error: " & request.pResultErrorMessage
        Else
          summary = String.Format("{0} [{1}]: sent {2}, received {3}, lost {4} ({5:0}% success), min {6} ms, max {7} ms, average {8:0.#} ms{9}",
                                  request.srcCellData, request.m_strIP, request.m_lngRetries, request.m_numGood, request.m_numBad,
                                  request.m_PercentSuccess, request.m_minTime, request.m_maxTime, request.m_average,
                                  If(request.pUserGaveUp, ", gave up after " & setGiveupOnTimeoutsValue & " timeouts", ""))
        End If
        ReportResult(request, summary, "Xl_SheetOutputSelect_Ping_Summary", summary)
      Case enum_ReportType.NsLookup_OneNslookupDone
        Dim lookup As String = If(request.lookup_ResultError, request.srcCellData & ": error: " & request.lookup_ResultErrorMessage,
                                  request.pResultHostNameLookup)
        ReportResult(request, lookup, "Xl_SheetOutputSelect_Lookup_EitherResultInCell", request.srcCellData & " -> " & lookup)
      Case enum_ReportType.RemoveComments
        cell.ClearComments()
      Case enum_ReportType.RemoveShading
        ' xlNone removes the fill; xlAutomatic below restores the default font color.
        cell.Interior.ColorIndex = Microsoft.Office.Interop.Excel.Constants.xlNone
      Case enum_ReportType.RemoveFontColor
        cell.Font.ColorIndex = Microsoft.Office.Interop.Excel.Constants.xlAutomatic
      Case enum_ReportType.TrimClean
        If TypeOf cell.Value Is String Then
          ' Drops control characters below code 32, then collapses runs of spaces and trims both
          ' ends, so " a<tab>b   c " becomes "ab c". Values that are not text, such as numbers,
          ' are left alone.
          cell.Value = String.Join(" ", New String(CStr(cell.Value).Where(Function(c) AscW(c) >= 32).ToArray()).Split({" "c}, StringSplitOptions.RemoveEmptyEntries))
        End If
    End Select
  End Sub
  ''' <summary>
  ''' Writes a result beside the request's cell, in the place the named output select gives, and
  ''' shows its line in the add-in's results display.
  ''' </summary>
  Private Sub ReportResult(ByVal request As ActionRequestElements, ByVal text As String, ByVal outputSelect As String, ByVal line As String)
    Dim addin As mideriaExcelApp1class1 = mideriaExcelApp1class1.CurrentInstance
    ' Without a live add-in instance, nothing is written or shown.
    If addin Is Nothing Then Return
    If request.RangeOfInterest IsNot Nothing Then
      ' resolve_output_cell picks the output cell from the named select, and the text is queued as
      ' a ToWKSheet write rather than written here.
      addin.clsCTNWcmdQueue_enQueue_ForOutput(request.theSheetReference, addin.resolve_output_cell(request.RangeOfInterest, outputSelect),
                                              enum_ReportType.ToWKSheet, text)
    End If
    ' The results line is shown even when there is no cell to write to.
    ReportLine(line)
  End Sub
  Private Sub ReportLine(ByVal text As String)
    Dim addin As mideriaExcelApp1class1 = mideriaExcelApp1class1.CurrentInstance
    If addin IsNot Nothing AndAlso addin.primaryForm IsNot Nothing Then addin.primaryForm.SETTEXT_txt_ResultsDisplay(text)
  End Sub

  Protected Overridable Sub Dispose(ByVal disposing As Boolean)
    ' A second call returns at once, so the mutex is closed only once.
    If stopping Then Return
    stopping = True
    ' Wakes a pending TimerWait and a sleeping worker so that both see stopping.
    waitDone.Set()
    manEvt_ProcessCommandStart.Set()
    If mythreadProcessCommand IsNot Nothing Then
      ' Waits at most intgl_Thread_Abort ms (50 unless changed) and returns after that time even
      ' if the worker is still inside a handler.
      mythreadProcessCommand.Join(intgl_Thread_Abort)
      hasBeenLaunched = False
    End If
    If disposing Then myMutexProcessCommand.Close()
  End Sub

  Public Sub Dispose() Implements IDisposable.Dispose
    Dispose(True)
    GC.SuppressFinalize(Me)
  End Sub
End Class

''' <summary>
''' The CommandQueue's output queue: ping replies and lines for the sheet wait here, in order, until
''' the add-in's TheSheetWriteProcess takes them on the UI side.
''' </summary>
Public Class theClsCMDQueue
  ''' <summary>
  ''' There is one instance, but items is Shared, so every caller of enQueue, DeQueue and Count
  ''' works on the same queue.
  ''' </summary>
  Private Shared ReadOnly instance As New theClsCMDQueue
  Private Shared ReadOnly items As New Queue(Of CommandQueue.mideria_q_node_InteropBundle)
  Public Shared ReadOnly Property GetInstance As theClsCMDQueue
    Get
      Return instance
    End Get
  End Property
  Public Shared ReadOnly Property Count As Integer
    Get
      SyncLock items
        Return items.Count
      End SyncLock
    End Get
  End Property
  ''' <summary>
  ''' Queues {PingReply, request}; a node that starts with the request itself (a line for the sheet)
  ''' is queued as {Nothing, request}.
  ''' </summary>
  Public Sub enQueue(ByVal que_node As Object())
    Dim port As Object() = que_node
    ' When the first element is the request itself, the node is rewritten as {Nothing, request},
    ' so every node has the same shape: slot 0 holds a PingReply or Nothing, and slot 1 holds the
    ' request. Any further elements of such a node are dropped.
    If TypeOf que_node(0) Is CommandQueue.ActionRequestElements Then port = New Object() {Nothing, que_node(0)}
    SyncLock items
      items.Enqueue(New CommandQueue.mideria_q_node_InteropBundle With {.mideria_q_node_InteropBundle_PortValue = port})
    End SyncLock
  End Sub
  Public Shared Function DeQueue() As CommandQueue.mideria_q_node_InteropBundle
    SyncLock items
      ' Queue.Dequeue throws InvalidOperationException when the queue is empty, so callers check
      ' Count first.
      Return items.Dequeue()
    End SyncLock
  End Function
End Class
