Option Explicit On
''' <summary>
''' The attribute only names the provider; LicenseManager uses it when a license check is made for
''' this type.
''' </summary>
<System.ComponentModel.LicenseProvider(GetType(Global.Licensing.ActivationLicenseProvider))> _
Public Class MainForm
    ''' <summary>
    ''' lParam is ByRef, so the window receives the address of an Integer, not its value; a message
    ''' that expects another pointer type needs its own declaration.
    ''' </summary>
    Private Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As Integer, ByRef lParam As Integer) As Integer

#Region "respond to Excel events"

    Friend Event Updated As ActiveTaskChangedHandler
    Private WithEvents SETTINGSgrouping As frm_SettingsBoxes
    ''' <summary>
    ''' Handles clauses on a WithEvents field follow the object it holds, so assigning a new queue
    ''' unhooks the old one.
    ''' </summary>
    Private WithEvents TheQueue As CommandQueue
    Friend _actionRequestElements As CommandQueue.ActionRequestElements
    ''' <summary>
    ''' Shared, so one collection serves every MainForm instance; a VB Collection indexes from 1.
    ''' </summary>
    Public Shared theActiveTaskList As New Collection
    ''' <summary>
    ''' Starts unsignaled; once Set it stays signaled and releases every waiter until Reset is
    ''' called.
    ''' </summary>
    Public Shared manEvt_DisplayListStart As New System.Threading.ManualResetEvent(False)
    Friend _generalUse As New class_MIDERIA_GeneralUse

#End Region

#Region "Script Respond to lorriTo_PingToolManager"
    Private Const ctlayBaseHeight As Integer = 203
    Private Const ctlayBackHeight As Integer = 339
#End Region

    ''' <summary>
    ''' This and MainForm_FormClosing both handle FormClosing, so each close raises both; this one
    ''' takes plain EventArgs, which FormClosingEventArgs satisfies.
    ''' </summary>
    Private Sub MainForm_ClosingCleanup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.FormClosing
    End Sub

#Region "respond to Ribbon Form events"

    ''' <summary>
    ''' Controls exist only after InitializeComponent, so any code touching them must come after
    ''' this call.
    ''' </summary>
    Public Sub New() 'thisform opens
        InitializeComponent()
    End Sub

#End Region

    Public Sub chk_OnTop_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

#Region "respond to Ribbon Form events"

    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing

    End Sub


    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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

    Private Sub btn_ClearResultsDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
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
    End Sub


    Public Sub SETTEXT_btn_lbl_TaskWaitingCount(ByVal utilityElement As String)
    End Sub


    Public Sub SETTEXT_txt_ResultsDisplay(ByVal informationToBeWrittenToCell As String)
    End Sub

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
#End Region

#Region "display control - LIST OF ITEMS IN QUEUE TO BE PROCESSED"
    Private Sub ActiveTasks_ItemChecked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs)

    End Sub
    Private Sub bkThread1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)

    End Sub

    Private Sub bkThread1_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs)

    End Sub

    Public Sub Updater_lst_ActiveTasks_GUI()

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

    Friend Shared Sub HandleAbortItem(ByVal item As Object)
    End Sub

    ''' <summary>
    ''' As a Structure it is copied on assignment; a new instance has both flags and l__Status False
    ''' and l__pqText Nothing.
    ''' </summary>
    Public Structure TestStruct
        Public l__Status As Boolean
        Public l__pqText As String
        Public l__isDemo As Boolean
        Public l__isDemoExpired As Boolean
    End Structure

End Class
