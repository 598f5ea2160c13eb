' A tool window for the add-in that shows queued and active tasks and writes pending results on
' the window's thread. On load it takes the command queue from the add-in's current instance and
' starts a background worker that only paces ticks, one about every 200 ms. Each tick runs on the
' window's thread: it drains the shared output queue through the add-in, refreshes the two count
' labels, and redraws the task list when its set of task IDs has changed. Ticking a task in the
' list marks the matching request in the shared CommandQueue.ActionRequest collection as aborted,
' matching rows to requests by the RequestThreadID kept in each row's Tag. When the user closes
' the window it is hidden instead of disposed.
Option Explicit On
<System.ComponentModel.LicenseProvider(GetType(Global.Licensing.ActivationLicenseProvider))> _
Public Class MainForm
    Private Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As Integer, ByRef lParam As Integer) As Integer

#Region "respond to Excel events"

    ''' <summary>
    ''' Raised only from Updater_lst_ActiveTasks_GUI, after the list view has actually been rebuilt,
    ''' not on every tick.
    ''' </summary>
    Friend Event Updated As ActiveTaskChangedHandler
    Private WithEvents SETTINGSgrouping As frm_SettingsBoxes
    Private WithEvents TheQueue As CommandQueue
    Friend _actionRequestElements As CommandQueue.ActionRequestElements
    ''' <summary>
    ''' Shared by all instances and read under SyncLock on the collection itself, so code that adds
    ''' or removes DisplayListData items should lock the same object.
    ''' </summary>
    Public Shared theActiveTaskList As New Collection
    Public Shared manEvt_DisplayListStart As New System.Threading.ManualResetEvent(False)
    Friend _generalUse As New class_MIDERIA_GeneralUse
    ''' <summary>
    ''' How often, in hours, lookups are repeated.
    ''' </summary>
    Public lookupEveryHours As Double
    ''' <summary>
    ''' The comma-joined RequestThreadIDs of the tasks last drawn; it starts empty, so an empty task
    ''' list causes no redraw on the first tick.
    ''' </summary>
    Private lastTaskListShown As String = ""

#End Region

#Region "Script Respond to lorriTo_PingToolManager"
    Private Const ctlayBaseHeight As Integer = 203
    Private Const ctlayBackHeight As Integer = 339
#End Region

    Private Sub MainForm_ClosingCleanup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.FormClosing
    End Sub

#Region "respond to Ribbon Form events"

    Public Sub New() 'thisform opens
        InitializeComponent()
    End Sub

#End Region

    Public Sub chk_OnTop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_appl_AlwaysOnTop.Click
        ' TopMost follows the check state on each click.
        Me.TopMost = chk_appl_AlwaysOnTop.Checked
    End Sub

#Region "respond to Ribbon Form events"

    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' The add-in shows the window again later, so closing it only hides it.
        If e.CloseReason = CloseReason.UserClosing Then
            ' Only a close by the user is cancelled; closes for any other reason go through and
            ' dispose the form.
            e.Cancel = True
            CloseButton_Click(sender, e)
        End If
    End Sub


    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When no add-in instance exists yet, TheQueue stays Nothing and each tick falls back to
        ' the shared CommandQueue.ActionRequest count.
        If mideriaExcelApp1class1.CurrentInstance IsNot Nothing Then TheQueue = mideriaExcelApp1class1.CurrentInstance.TheQueue
        ' RunWorkerAsync throws if the worker is already running, so it is only started when idle;
        ' its progress reports then arrive on this thread, the window's.
        If Not bkThread1.IsBusy Then bkThread1.RunWorkerAsync()
    End Sub

#End Region

#Region "SETTINGSBOX_RESPOND TO EVENTS"

    Private Sub SettingsBoxes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

#End Region

#Region "Update mouse cursor if on any of the buttons on the GP"
    Private Sub GroupPanelButton_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub UpdateCursor()
    End Sub
#End Region

#Region "SETTINGSBOX_RESPOND TO EVENTS"

    Private Sub ShowSettingsBoxes(ByVal show As Boolean)

    End Sub


    Private Sub ColorPicker_ColorPreview(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.ColorPreviewEventArgs)

    End Sub


    Private Sub btn_InsertSheetDemo1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

#End Region

#Region "Respond to TitleLabel Buttons"
    Private Sub TitleLabelButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub


    Private Sub TitleLabelButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

#End Region

#Region "respond to BUTTON CLICKS"

    Private Sub btn_ClearResultsDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ClearResultsDisplay.Click
        txt_ResultsDisplay.Clear()
    End Sub

    Private Sub ActionButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub ActionButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub ActionButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub ActionButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub ActionButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub ActionButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub ActionButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

#End Region

#Region "DisplayController Settings IP ADDRESS  LIST"

#Region "Level 1 TASK BUTTON FORMATTING"
    Public Sub SETTEXT_Btn_lbl_WriteQueueCount(ByVal utilityElement As String) 'WRITES CURRENT ACTIVE TASK COUNT TO THE GUI
        OnUiThread(Sub() btn_lbl_ProcessingResults.Text = utilityElement)
    End Sub


    Public Sub SETTEXT_btn_lbl_TaskWaitingCount(ByVal utilityElement As String)
        OnUiThread(Sub() btn_lbl_TaskWaitingCount.Text = utilityElement)
    End Sub


    Public Sub SETTEXT_txt_ResultsDisplay(ByVal informationToBeWrittenToCell As String)
        ' Each message goes on its own line, added after whatever the box already shows until
        ' btn_ClearResultsDisplay clears it.
        OnUiThread(Sub() txt_ResultsDisplay.AppendText(informationToBeWrittenToCell & vbCrLf))
    End Sub

    ''' <summary>
    ''' Runs the change on the window's thread; the SETTEXT methods may be called from the worker.
    ''' </summary>
    Private Sub OnUiThread(ByVal change As Action)
        ' BeginInvoke queues the change without waiting, so a worker calling a SETTEXT method is
        ' not held up by the window; before the handle exists, the change runs on the caller's
        ' thread.
        If IsHandleCreated AndAlso InvokeRequired Then
            BeginInvoke(change)
        Else
            change()
        End If
    End Sub

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Hide()
    End Sub
#End Region

#Region "display control - LIST OF ITEMS IN QUEUE TO BE PROCESSED"
    Private Sub ActiveTasks_ItemChecked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles lst_ActiveTasks.ItemChecked
        ' A ticked task is aborted: the worker skips it.
        If e.Item.Checked Then
            HandleAbortItem(e.Item.Tag)
            ' Column 4 is the empty status column made in Updater_lst_ActiveTasks_GUI; this text
            ' is lost the next time the list is rebuilt.
            e.Item.SubItems(4).Text = "aborted"
        End If
    End Sub
    Private Sub bkThread1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bkThread1.DoWork
        ' Does no work itself: it only paces the ProgressChanged ticks until cancellation is
        ' requested.
        Do Until bkThread1.CancellationPending
            System.Threading.Thread.Sleep(200)
            bkThread1.ReportProgress(0)
        Loop
    End Sub

    ''' <summary>
    ''' On the window's thread: writes what waits in the output queue and shows the counts and tasks.
    ''' </summary>
    Private Sub bkThread1_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bkThread1.ProgressChanged
        Dim addin As mideriaExcelApp1class1 = mideriaExcelApp1class1.CurrentInstance
        If addin IsNot Nothing Then
            ' The loop ends only once theClsCMDQueue is empty, so it relies on
            ' TheSheetWriteProcess taking items from it; with no add-in instance, results stay
            ' queued and are only counted.
            Do While theClsCMDQueue.Count > 0
                addin.TheSheetWriteProcess()
            Loop
        End If
        SETTEXT_btn_lbl_TaskWaitingCount("Tasks waiting: " & If(TheQueue Is Nothing, CommandQueue.ActionRequest.Count, TheQueue.ActionRequestCount))
        SETTEXT_Btn_lbl_WriteQueueCount("Results to write: " & theClsCMDQueue.Count)
        Updater_lst_ActiveTasks_GUI()
    End Sub

    ''' <summary>
    ''' Shows theActiveTaskList in lst_ActiveTasks when it changed, and raises Updated.
    ''' </summary>
    Public Sub Updater_lst_ActiveTasks_GUI()
        Dim tasks As List(Of DisplayListData)
        SyncLock theActiveTaskList
            ' Copies the items under the lock so that the slower list drawing below runs without
            ' holding it.
            tasks = theActiveTaskList.Cast(Of DisplayListData)().ToList()
        End SyncLock
        Dim shown As String = String.Join(",", tasks.Select(Function(t) t.RequestThreadID))
        ' Only the IDs are compared. Tasks 3 and 7 give "3,7" both before and after a change to
        ' their cell data, so that change is not redrawn; adding task 9 gives "3,7,9" and forces a
        ' rebuild.
        If shown = lastTaskListShown Then Return
        lastTaskListShown = shown
        ' BeginUpdate and EndUpdate keep the control from repainting for each item cleared and
        ' added.
        lst_ActiveTasks.BeginUpdate()
        lst_ActiveTasks.Items.Clear()
        For Each task As DisplayListData In tasks
            ' Five columns: an empty first one, then cell address, cell data, start time, and an
            ' empty status column at index 4. Tag holds the RequestThreadID that HandleAbortItem
            ' matches on.
            lst_ActiveTasks.Items.Add(New ListViewItem(New String() {"", task.srcCellAddress, task.srcCellData, task.StartTime.ToLongTimeString(), ""}) With {.Tag = task.RequestThreadID})
        Next
        lst_ActiveTasks.EndUpdate()
        RaiseEvent Updated(Me, EventArgs.Empty)
    End Sub
#End Region

#Region "respond to Buttons under TAB - QUEUE SETTINGS AND ACTION"
    Private Sub QueueAction1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub QueueAction2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub QueueAction3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub UpdateQueueSettingsDisplay()

    End Sub

#End Region
#End Region

    Public Sub SETTINGSGroupAttributes(ByVal groupPanel As DevComponents.DotNetBar.Controls.GroupPanel)

    End Sub

    Private Sub TaskWaitingCount_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Marks the queued request whose RequestThreadID is item as aborted.
    ''' </summary>
    Friend Shared Sub HandleAbortItem(ByVal item As Object)
        ' Locks the shared collection so the queue cannot change between finding the request and
        ' putting it back.
        SyncLock CommandQueue.ActionRequest
            ' Collection indexes start at 1.
            For i As Integer = 1 To CommandQueue.ActionRequest.Count
                Dim request As CommandQueue.ActionRequestElements = CommandQueue.ActionRequest(i)
                ' item is a list row's Tag; only the first request with that ID is marked.
                If request.RequestThreadID = CInt(item) Then
                    request.pUserAborted = True
                    ' Removing and re-adding the request keeps its position. With three requests
                    ' and a match at i = 3, Remove leaves two; since 3 > 2, Add appends it at
                    ' position 3 again. A match at i = 1 is added Before:=1 and is first again.
                    CommandQueue.ActionRequest.Remove(i)
                    If i > CommandQueue.ActionRequest.Count Then
                        CommandQueue.ActionRequest.Add(request)
                    Else
                        CommandQueue.ActionRequest.Add(request, Before:=i)
                    End If
                    ' The collection was changed, so the loop must stop here rather than keep
                    ' counting against the old indexes.
                    Exit For
                End If
            Next
        End SyncLock
    End Sub

    Public Structure TestStruct
        Public l__Status As Boolean
        Public l__pqText As String
        Public l__isDemo As Boolean
        Public l__isDemoExpired As Boolean
    End Structure

End Class

''' <summary>
''' Raised as MainForm.Updated when the list of active tasks changes.
''' </summary>
Public Delegate Sub ActiveTaskChangedHandler(ByVal sender As Object, ByVal e As System.EventArgs)
