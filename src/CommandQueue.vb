Option Explicit On
Option Strict On
Imports System
Imports System.Net.NetworkInformation  'PingOptions, Ping, PingReply
Imports System.Threading               'ManualResetEvent, Mutex, Thread

<System.ComponentModel.LicenseProvider(GetType(Licensing.ActivationLicenseProvider))> _
Public Class CommandQueue : Implements IDisposable
  ''' <summary>
  ''' Values are implicit and follow declaration order, as the trailing comments record; inserting
  ''' or reordering members changes every later number.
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
  End Enum
  ''' <summary>
  ''' Value type: passing it ByVal hands each handler its own copy, so counters or results set there
  ''' do not reach the caller's copy. The buffer array and PingOptions are references, so every copy
  ''' shares those same objects.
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
    Dim m_maxTime As Long
    Dim m_minTime As Long
    Dim m_average As Double
    Dim m_PercentSuccess As Double
    Dim lookup_StartTime As DateTime
    Dim lookup_ResultError As Boolean
    Dim lookup_ResultErrorMessage As String
  End Structure
  ''' <summary>
  ''' Same parameter list as reportFromWorkerThread, so that method can handle ProcessReportType.
  ''' </summary>
  Delegate Sub CommandHandler(ByVal crap As ActionRequestElements, ByVal ReqID As Object, ByVal reportType As enum_ReportType)
  ''' <summary>
  ''' Shared across all instances, like the other Shared fields here.
  ''' </summary>
  Shared bzPingStats_ReqID As List(Of Integer) = New List(Of Integer)
  Private myMutexProcessCommand As Mutex
  ''' <summary>
  ''' Created unsignaled, so waiters block until Set; once set it stays signaled until Reset.
  ''' </summary>
  Public Shared manEvt_ProcessCommandStart As ManualResetEvent = New ManualResetEvent(False)
  Private mythreadProcessCommand As Thread
  ''' <summary>
  ''' Shared, so every CommandQueue instance sees one request collection. A Visual Basic Collection
  ''' is indexed from 1.
  ''' </summary>
  Public Shared ActionRequest As Collection = New Collection
  Shared hasBeenLaunched As Boolean
  Private ipFunctions As class_MIDERIA_IP_FUNCTIONS
  Public Sub New()

  End Sub
  Public ReadOnly Property ActionRequestCount() As Integer
    Get
      Return 0
    End Get
  End Property
  Public WriteOnly Property ActionRequestClear As Boolean
    Set(ByVal value As Boolean)

    End Set
  End Property

  Public Property appl_MaxOutStandingRequests() As Integer
    Get
      Return 0
    End Get
    Set(value As Integer)

    End Set
  End Property
  Private myPingOptions As PingOptions
  ''' <summary>
  ''' By default, giving up after 3 timeouts is switched on.
  ''' </summary>
  Shared setGiveupOnTimeoutsValue As Integer = 3
  Shared setGiveupOnTimeouts As Boolean = True
  Public WriteOnly Property ping_GiveUpOnTimeouts_Value() As Integer
    Set(value As Integer)

    End Set
  End Property
  Public WriteOnly Property ping_GiveUpOnTimeouts_checked As Boolean
    Set(FeedIT As Boolean)

    End Set
  End Property
  ''' <summary>
  ''' Defaults: 5 repeats, waiting 1000 ms between them.
  ''' </summary>
  Shared setRepeatCount As Integer = 5
  Public Property ping_behavior_RepeatCount As Integer
    Get
      Return 0
    End Get
    Set(value As Integer)

    End Set
  End Property
  Shared setRepeatTimeWait As Integer = 1000
  Public Property ping_behavior_RepeatTimeWait As Integer
    Get
      Return 0
    End Get
    Set(value As Integer)

    End Set
  End Property
  Shared setPacketTimeOut As Integer = 1000 ' milliSeconds

  Public Property ping_behavior_PacketTimeOut() As Integer
    Get
      Return 0
    End Get
    Set(value As Integer)

    End Set
  End Property
  ''' <summary>
  ''' Default TTL of 128 hops.
  ''' </summary>
  Shared setOptionTTL As Integer = 128
  Public Property ping_behavior_OptionTTL() As Integer
    Get
      Return 0
    End Get
    Set(value As Integer)

    End Set
  End Property
  ''' <summary>
  ''' False lets packets be fragmented.
  ''' </summary>
  Shared setOptionFragment As Boolean = False
  Public Property ping_behavior_OptionDontFragment() As Boolean
    Get
      Return True
    End Get
    Set(value As Boolean)

    End Set
  End Property

  ''' <summary>
  ''' Stays Nothing until a buffer is assigned.
  ''' </summary>
  Shared byte_Buffer() As Byte
  Public Property ping_behavior_Buffer As Byte()
    Get
      Return Nothing
    End Get
    Set(value As Byte())

    End Set
  End Property
  Shared intgl_Thread_Abort As Integer = 50
  Public WriteOnly Property setTHREADABORT As Integer
    Set(value As Integer)

    End Set
  End Property
  Public WriteOnly Property setProcessCommandStart As Boolean
    Set(FeedIT As Boolean)

    End Set
  End Property
  Private Event ProcessReportType As CommandHandler
  Public Sub Add(ByVal request As ActionRequestElements)

  End Sub

  Public Sub ProcessCommand()

  End Sub
  ''' <summary>
  ''' Values run 0 to 7 in declaration order. The delegate above can use this type before its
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
  End Enum
  Public Sub launch_http(ByVal request As ActionRequestElements)
  End Sub

  Public Sub launch_https(ByVal request As ActionRequestElements)

  End Sub

  Public Sub launch_telnet(ByVal request As ActionRequestElements)

  End Sub

  Public Sub launch_ssh(ByVal request As ActionRequestElements)

  End Sub

  Public Sub launch_rdp(ByVal request As ActionRequestElements)

  End Sub
  Public Sub pingContinousInWindow(ByVal request As ActionRequestElements)

  End Sub
  Public Sub TraceRouteInWindow(ByVal request As ActionRequestElements)

  End Sub
  Public Sub thePing(ByVal request As ActionRequestElements)

  End Sub
  Public Sub theNsLookup(ByVal request As ActionRequestElements)

  End Sub
  Public Sub TimerMethod(ByVal state As Object)

  End Sub
  Public Function TimerWait(ByVal waitTime As Integer) As Boolean
    Return True
  End Function
  Private Sub reportFromWorkerThread(ByVal request As ActionRequestElements, ByVal reqID As Object, ByVal reportType As enum_ReportType)

  End Sub

  Protected Overridable Sub Dispose(ByVal disposing As Boolean)
  End Sub

  Public Sub Dispose() Implements IDisposable.Dispose
  End Sub
End Class
