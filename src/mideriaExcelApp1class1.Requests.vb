Imports System.Net.NetworkInformation
Imports System.ComponentModel
Imports System.Threading.ThreadPool


Imports DevComponents.DotNetBar
Imports Microsoft.VisualBasic.Strings

Imports AddinExpress.MSO
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class mideriaExcelApp1class1

#Region " begin "

    '------------------------------------------------------------------------
    '   the ONLY way the Maint form gets showed.
    '
    Public Function CallMaintenanceForm(ByVal wildCard As String) As Boolean

        '   ------------------------------------------------------------------------
#If SHIPBUILD > 0 Then
        ' Under SHIPBUILD the billing dialog is shown instead, and the write path below runs only
        ' when its result is 0, which is the reverse of the maintenance test.
        If 0 = _frmIPTEBilling.ShowDialog()
#Else

        '   put us the FORM!
        If 0 <> _frmIPTEMaint.ShowDialog()

#End If
            '   ------------------------------------------------------------------------

            appLInk_xl_EventHandlers_DETACH()

            ' The event handlers stay detached while the wildcard text is written, so writing to
            ' the cells here does not raise this add-in's own Excel events.
            text_to_xl_cells_w_reset(wildCard)
            '   ------------------------------------------------------------------------
        Else

            ' Any other dialog result writes nothing and only puts the event handlers back.
            appLInk_xl_EventHandlers_ATTACH()

        End If  '   maintenance form DIALOG showing      

    End Function             '   CallMaintenanceForm

    '------------------------------------------------------------------------
    Public Sub sort_IP()

        ' This passes a fixed command name through the same reset writer that the maintenance
        ' dialog uses.
        text_to_xl_cells_w_reset("sort_IP")

    End Sub                 ' sort_IP
    '------------------------------------------------------------------------
    Public Sub process_log_files()

        ' Same reset writer, with the log assembly command name.
        text_to_xl_cells_w_reset("assemble_log_file")

    End Sub                 ' process_log_files
    '------------------------------------------------------------------------
    '   occur when the user clicks the Run button the
    '   FIRST time in a new session. 
    '   We should NOT allow the lookupEvery form field
    '   to have a value smaller than the length of the whois data collect.
    Public Sub FirstRun_on_AnyButton_Setup()

        '   the formfield is named lookupEveryHours and is in HOURS, so one knows...
        primaryForm.lookupEveryHours = TimeSpan.FromTicks(lastRunEstSpan).TotalHours

        '   test the fields huh:
        Diagnostics.Debug.Assert(Not appLInk_xl Is Nothing)

        '-----------------------------
        ' define the sheets we want to be able to write
        '
        '   first the Main Sheet 1
        '   -----------------------------
        xlSheetOfInterest1Name = Nothing
        ' Name, key and sheet are cleared first, so if the lookup below throws, none of them still
        ' holds the previous sheet.
        xlSheetOfInterest1Name_KEY = 0

        xlSheetOfInterest1 = Nothing

        '   the Sub-or macro-ized/regionalized Sheet 1
        '   -----------------------------
        xlSheetOfInterest1Name_KEY = enum_xlSheet.CustomOutput1
        ' The key is a numeric enum value, so Excel picks the sheet by its 1-based position in the
        ' workbook and not by its name. Moving sheets around changes which sheet is used.
        xlSheetOfInterest1 = appLInk_xl.Worksheets(xlSheetOfInterest1Name_KEY)
        ' The name is read back from the sheet itself, so it matches whatever the sheet is called
        ' at this moment.
        xlSheetOfInterest1Name = xlSheetOfInterest1.Name
        '
        '   end of Master Site list definition ------------------------------   

        bubbleUpRibbonChange_when_doing_list_sheet_of_maint()

        ribbonEnableGUI(True)

        ' The menu text is copied after the ribbon is enabled, so the menu item shows the same
        ' start or stop label as the ribbon.
        primaryForm.StartMiniPingsToolStripMenuItem.Text = ribbonStartStop_MiniPingsText

        '   enque a request to read the ping from the friendly settings
        If run_once_on_start = 0 Then
            ' Settings are requested only while run_once_on_start is 0, and "ALL" asks for every
            ' setting at once.
            ribbon_Do_settings("ALL")
        End If

    End Sub         '   Public Sub FirstRun_on_AnyButton_Setup()
    '   be sure that "when Popup... request is a kosher one, lest infinite loop!
    Public Sub the_Form_or_Ribbon_Wants_something(ByVal what As String,
                                                  ByVal what_requested As Integer)

        '------------------------------------------------------
        ' did the calling method requested something to go through the
        '   mideriaExcel.ginormous_request_interpretor method
        If Popup_APPLICATION_POPUP_REQUEST_TYPES.none <> what_requested Then

            ' Requests of type none stop here and never reach the dispatcher.
            ApplicationMenuSelectionClick(what,
                          what_requested)
        End If

    End Sub

    '------------------------------------------------------------------------
    Public Sub ApplicationMenuSelectionClick(ByVal wildCard As String,
                                  ByVal what_requested As Integer)

        '   DICE the way we've called this (from what button, with what wildcard),
        '       if we're here with a wildcard, this wildcard was dissected FROM the request

        '   dispatch the request
        dispatchRequest(what_requested, wildCard)

    End Sub                 ' ApplicationMenuSelectionClick
    '------------------------------------------------------------------------
    '   perform the process when a ribbon changed is requested:
    '
    '   7/2013    this whole thing was a 1-line pass through
    '
    Public Sub ribbon_Do_settings(ByVal whichButton As String)
        '   stick access on the WKS to the UI:
        ribbon_LI_with_wks_cell(whichButton)

    End Sub         '   ribbon_Do_settings


    '------------------------------------------------------------------------
    '   setup the Demo sheet with ipAPI overrides:
    Public Sub setDemoSheetOverrides()

        '   see if we're the API sheet first:
        If getThisVBAProject_xllInstanceName() = "ExcelAPI" Then
            ' The name test is an exact, case-sensitive match, so the overrides are registered
            ' only for the instance named "ExcelAPI".
            mideriaWorksheet.api_REGISTER_sheet_Specials_with_overrides(Me)
        End If

    End Sub                 '   setDemoSheetOverrides


    '------------------------------------------------------------------------
    '
    '   grab the selected cell and range addresses from the form
    '
    Public Function getWorksheetSelectedData_Cell_Addr(ByVal theQueType As CommandQueue.enum_RequestType) As Boolean

        '   grab the master list from the current sheet:
        _selectedRangeAddress = primaryForm.btn_Select_Cell.Tag & ":" & _
                        primaryForm.btn_Select_Range.Tag

        ' The address is the cell button's Tag, then a colon, then the range button's Tag. For
        ' example "A1" and "B10" give "A1:B10". An unset Tag adds nothing, which leaves a bare
        ' colon on that side.
        Return queue_sites_of_range(_selectedRangeAddress, theQueType)

    End Function         ' getWorksheetSelectedData_Cell_Addr



    '------------------------------------------------------------------------
    Public Sub getPingSettingsUpdate()
        ' Each setting is written as one key=value line. For example, a slider value of 5 gives
        ' "pingSettingsOldStyle=5".
        _sw_local_ONLY.WriteLine("pingSettingsOldStyle=" & primaryForm.sliderPing.Value)
    End Sub '   getPingSettingsUpdate

    Public Sub getLookupSettingsUpdate()
        _sw_local_ONLY.WriteLine("lookupEveryHoursOldStyle=" & primaryForm.lookupEveryHours)
        ' The same hours value goes out under both the old key and the new key, so a reader of
        ' either key gets it.
        _sw_local_ONLY.WriteLine("lookupEveryHours=" & primaryForm.lookupEveryHours)
    End Sub

    '   the request node holds:
    '   1. the sheet object
    '   2. the range object
    '   3. the enum of the TYPE this request is
    '   4. an object which is broken apart on the worker thread side
    Public Sub clsCTNWcmdQueue_enQueue_ForOutput(ByVal wks As Excel.Worksheet, ByVal rng As Excel.Range,
                                    ByVal ActionRequestType As CommandQueue.enum_ReportType,
                                    Optional ByVal ExtendedParms As Object = Nothing)

        '   the sheet to write to, the range to write to, the UI response style TYPE.
        Dim que_node(0 To 3) As Object

        ' Only the four report types listed are queued. Any other type shows a message box and
        ' returns without adding anything to the queue.
        Select Case ActionRequestType

            ' This case is deliberately empty, so the listed types drop through to the enqueue
            ' code.
            Case CommandQueue.enum_ReportType.ToWKSheet,
                 CommandQueue.enum_ReportType.ToMBox,
                 CommandQueue.enum_ReportType.ToMBox02,
                 CommandQueue.enum_ReportType._NONE_

            Case Else
                MsgBox("clsCTNWcmdQueue_enQueue_ForOutput: you called me w/ a bad ActionRequestType.")
                Exit Sub
        End Select

        '   marshall the args for the worker thread
        ' Slot 0 is set below to the built request element, while slots 1 to 3 go to the
        ' queue as they are set here.
        que_node(1) = rng
        que_node(2) = ActionRequestType
        ' Slot 3 is read again when the request element is built, so it must be filled before
        ' that.
        que_node(3) = ExtendedParms       ' the param or params unique for each TYPE (if any at all)

        '   establish a new cmd node
        que_node(0) = New CommandQueue.ActionRequestElements _
                (
                    wks,
                    rng,
                    ActionRequestType,
                    vbNullString,
                    CommandQueue.enum_RequestType._NONE_,
                    que_node(3)                                    ' this will always be null or ExtendedParms
                )
        '   --------------------------------------------------------------------------------------

        '   ship it off to the cmdQ
        theClsCMDQueue.GetInstance.enQueue(que_node)

    End Sub             '   clsCTNWcmdQueue_enQueue_ForOutput


#End Region

#Region " IP SITE PROCESS "

    '------------------------------------------------------------------------
    '   the task of the CMDQ tasklet
    '   the DeQ triggers the RUN of the report, this is presented here
    Public Sub TheSheetWriteProcess()

        '   only pop out of the queue if stuff is in the queue
        If 0 = theClsCMDQueue.Count Then
            '   nothing to process, return
            Exit Sub
        End If

        '   -----------------------------------------
        '   DEQ IN HERE
        Dim theT As CommandQueue.mideria_q_node_InteropBundle = theClsCMDQueue.DeQueue

        ' The bundle's port value must be an array with the PingReply at index 0 and the request
        ' elements at index 1.
        ProcessBatchArguments(theT.mideria_q_node_InteropBundle_PortValue)


    End Sub         '   Sub TheSheetWriteProcess()

    '-----------------------------------------------------------------------------------------------
    '   process this done element HERE
    Private Sub ProcessBatchArguments(ByVal m_args() As Object)

        '----------------------------------------
        ' GET THE RESULTS AND DISPATCH THEM:
        Dim IPAddress As System.Net.NetworkInformation.PingReply = m_args(0)
        Dim args As CommandQueue.ActionRequestElements = m_args(1)

        ' Only None, Ping and MINI_PING requests are handed on. Any other type is dequeued
        ' and dropped with nothing written.
        Select Case args.RequestType

            Case CommandQueue.enum_RequestType.None,
                     CommandQueue.enum_RequestType.Ping,
                     CommandQueue.enum_RequestType.MINI_PING

                RecordOutput(args, IPAddress)

        End Select

    End Sub         '   ProcessBatchArguments()
    ' write a REQ->RESP TUPLE VALUE: NOT A COLLECTION:
    Private Sub RecordPingOutcome(ByRef args As CommandQueue.ActionRequestElements,
                       ByRef IPAddress As System.Net.NetworkInformation.PingReply)

        '   write to sheet:
        '       row
        '       col
        Dim toSheetIp = 0
        Dim toSheetStatus = resolveCellWriteOUTCODE(IPAddress)

        Select Case args.RequestType

            Case CommandQueue.enum_RequestType.None,
                 CommandQueue.enum_RequestType.Ping,
                 CommandQueue.enum_RequestType.MINI_PING

                '------------

                Dim row As Integer
                Dim col As Integer

                Dim CellRange As Excel.Range =
                        args.RangeOfInterest

                ' Each request carries its own sheet, and the status is written to that sheet, not
                ' to the main sheet of interest.
                Dim CellSheet As Excel.Worksheet =
                        args.theSheetReference

                '------------------------------------
                '   get the cell address from the IPAddress on the cellSheet
                toSheetIp = "2" & resolve_IPAddress_To_SiteCell_coordinate(CellSheet, IPAddress)
                '------------------------------------------------------------------------------------------
                '   GET the ROW and COL INDEX VALUES
                '------------------------------------------------------------------------------------------
                resolve_IPQUERY_Columns_to_next_column_range(tool02WorksheetBeginingCell_H,
                    row, col)

                Dim m_wkssheet2 As Excel.Worksheet

                m_wkssheet2 = hackMedebug_mPollyHegleySheet(1)
                ' The status cell comes from the site and field lookup on this sheet and replaces
                ' the value computed at the top, so that first value is never used for the write.
                toSheetStatus = getSourceSheetCellForSiteAndField(m_wkssheet2, toSheetIp, C_IP_ADDR_STATUS)
                'write the status
                mideriaWorksheet.targetACell_SetText(CellSheet, toSheetStatus, IPAddress.Status.ToString)

        End Select      '   resolve the type from the command q element (actual cmd type(s)): 

    End Sub         '   RecordPingOutcome()


    '---------------------------------------------------------------------------------------------------------------------
    '   mini ping
    Private Sub RecordOutput(ByRef args As CommandQueue.ActionRequestElements,
                       ByRef IPAddress As System.Net.NetworkInformation.PingReply)

        If IPAddress IsNot Nothing Then
            '   one reply: its status stands where the summary will come
            resolve_output_cell(args.RangeOfInterest, "Xl_SheetOutputSelect_Ping_Summary").Value = _
                IPAddress.Status.ToString & " (" & args.pRepeat_Count_Doing & "/" & args.pRepeat_Count & ")"
        ElseIf args.ReportType = CommandQueue.enum_ReportType.ToWKSheet Then
            '   a line for the sheet (clsCTNWcmdQueue_enQueue_ForOutput)
            args.RangeOfInterest.Value = args.ExtendedParms
        ElseIf args.ReportType = CommandQueue.enum_ReportType.ToMBox OrElse args.ReportType = CommandQueue.enum_ReportType.ToMBox02 Then
            MsgBox(args.ExtendedParms)
        End If

    End Sub         '   RecordOutput()

    '---------------------------------------------------------------------------------------------------------------------
    '       begin with the style using THE MAIN [wks] CELL (tool02WorksheetBeginingCell_H) as the write start marker for all sites
    '   old style which overwrote the cell for each site with each subsequent data mode
    Public Sub TheSheetWriteProcess_String_WriteToSheet(ByRef o_excel_worksheet As Excel.Worksheet,
                                                          ByRef theString As String,
                                                          ByRef i_col_index_INTEGER As Integer,
                                                          ByRef i_row_index_INTEGER As Integer,
                                                          ByRef targhet_sheet_begining_h As String)

        '   we only need to use the row offset on the column offset
        i_row_index_INTEGER += C_IP_ADDR_STATUS + 1

        '-----------------------------------
        'write the string
        text_to_xl_cells_w_reset(theString, o_excel_worksheet, start_xl_cell:=i_row_index_INTEGER)

    End Sub         '   TheSheetWriteProcess_String_WriteToSheet()

    '------------------------------------------------------------------------
    '
    '   Take the column num
    '   as a real col index into a col letter sym
    Public Shared Function ColumnNumberToLetter_xl(ByVal colHumanNumber As Integer) As String
        Return frmIPsort.ExcelColNum_ToLetter(colHumanNumber)
    End Function

#End Region


#Region " joins: the add-in's state, the Excel events, the dispatcher "

    ''' <summary>
    ''' What a command bar button asks for; the dispatcher has one case for each.
    ''' </summary>
    Public Enum Popup_APPLICATION_POPUP_REQUEST_TYPES
        none
        ping
        ping_continuous
        nslookup
        tracert
        SortIP
        Connect_rdp
        Connect_HTTP
        Connect_HTTPS
        Connect_SSH
        Connect_Telnet
        Options
        trim_clean
        sheet_insert_demo
        RemoveShading
        RemoveComments
        RemoveFontColor
        GetLicense
    End Enum

    ''' <summary>
    ''' Sheets of interest by their 1-based position in the workbook.
    ''' </summary>
    Public Enum enum_xlSheet
        CustomOutput1 = 1
    End Enum

    Public Enum connect_type
        rdp
        http
        https
        ssh
        telnet
    End Enum

    '   the Excel application the add-in works in
    Friend appLInk_xl As Excel._Application
    Friend xlSheetOfInterest1Name As String
    Friend xlSheetOfInterest1Name_KEY As Integer
    Friend xlSheetOfInterest1 As Excel.Worksheet
    '   how long the last lookup run took, in ticks
    Friend lastRunEstSpan As Long
    Private _selectedRangeAddress As String
    '   the writer of the local settings file, open only while ribbon_LI_with_wks_cell("ALL") writes it
    Private _sw_local_ONLY As IO.StreamWriter
    Friend run_once_on_start As Integer
    Friend ribbonStartStop_MiniPingsText As String = "Start Mini Pings"
    Friend tool02WorksheetBeginingCell_H As String = "A1"
    Friend netWWW_CMDline As String = ""
    '   the column that holds a site's status, beside the site in column A
    Friend Const C_IP_ADDR_STATUS As Integer = 2

    ''' <summary>
    ''' The maintenance (licence) dialog.
    ''' </summary>
    Friend ReadOnly Property _frmIPTEMaint As frmSplash1
        Get
            Return New frmSplash1
        End Get
    End Property

    Public Sub appLInk_xl_EventHandlers_ATTACH()
        RemoveHandler appLInk_xl.SheetSelectionChange, AddressOf appLInk_xl_SheetSelectionChange
        AddHandler appLInk_xl.SheetSelectionChange, AddressOf appLInk_xl_SheetSelectionChange
    End Sub

    Public Sub appLInk_xl_EventHandlers_DETACH()
        RemoveHandler appLInk_xl.SheetSelectionChange, AddressOf appLInk_xl_SheetSelectionChange
    End Sub

    '   keep the form's select-cell and select-range buttons on the selection's first and last cells
    Private Sub appLInk_xl_SheetSelectionChange(ByVal Sh As Object, ByVal Target As Excel.Range)
        primaryForm.btn_Select_Cell.Tag = Target.Item(1, 1).Address(False, False)
        primaryForm.btn_Select_Range.Tag = Target.Item(Target.Rows.Count, Target.Columns.Count).Address(False, False)
        primaryForm.btn_Select_Cell.Text = primaryForm.btn_Select_Cell.Tag
        primaryForm.btn_Select_Range.Text = primaryForm.btn_Select_Range.Tag
    End Sub

    ''' <summary>
    ''' Writes the text's lines down from the active cell (or from row start_xl_cell of its column)
    ''' of the sheet, then puts the Excel event handlers back.
    ''' </summary>
    Public Sub text_to_xl_cells_w_reset(ByVal theText As String, Optional ByVal wks As Excel.Worksheet = Nothing, Optional ByVal start_xl_cell As Integer = 0)
        If wks Is Nothing Then wks = appLInk_xl.ActiveSheet
        Dim target As Excel.Range = appLInk_xl.ActiveCell
        target = wks.Cells(If(start_xl_cell > 0, start_xl_cell, target.Row), target.Column)
        Dim lines() As String = theText.Split(New String() {vbCrLf, vbLf}, StringSplitOptions.None)
        For i As Integer = 0 To lines.Length - 1
            target.Offset(i, 0).Value = lines(i)
        Next
        appLInk_xl_EventHandlers_ATTACH()
    End Sub

    Private Sub bubbleUpRibbonChange_when_doing_list_sheet_of_maint()
        RaiseEvent ApplicationStateChanged(Me, System.EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Enables or disables the add-in's command bar controls.
    ''' </summary>
    Public Sub ribbonEnableGUI(ByVal enable As Boolean)
        For Each control As ADXCommandBarControl In ipte_MenuBar_2003.Controls
            control.Enabled = enable
        Next
    End Sub

    ''' <summary>
    ''' "ALL" writes the ping and lookup settings to the local settings file; "Options" opens the
    ''' settings form.
    ''' </summary>
    Private Sub ribbon_LI_with_wks_cell(ByVal whichButton As String)
        Select Case whichButton
            Case "ALL"
                Dim folder As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "IP Tools for Excel")
                IO.Directory.CreateDirectory(folder)
                _sw_local_ONLY = New IO.StreamWriter(IO.Path.Combine(folder, "settings.txt"), False)
                Try
                    getPingSettingsUpdate()
                    getLookupSettingsUpdate()
                Finally
                    _sw_local_ONLY.Close()
                End Try
                run_once_on_start += 1
            Case "Options"
                Using settings As New frm_SettingsBoxes
                    settings.TheQueue = TheQueue
                    settings.ShowDialog()
                End Using
        End Select
    End Sub

    Private Function getThisVBAProject_xllInstanceName() As String
        Return appLInk_xl.ActiveSheet.Name
    End Function

    ''' <summary>
    ''' Queues one request of theQueType for each non-empty cell of the range at cellRange on the
    ''' active sheet, with the queue's ping settings; False when nothing was queued.
    ''' </summary>
    Public Function queue_sites_of_range(ByVal cellRange As String, ByVal theQueType As CommandQueue.enum_RequestType) As Boolean
        Dim sheet As Excel.Worksheet = appLInk_xl.ActiveSheet
        For Each cell As Excel.Range In sheet.Range(cellRange).Cells
            If cell.Text <> "" Then
                Dim request As New CommandQueue.ActionRequestElements(sheet, cell, CommandQueue.enum_ReportType._NONE_, Trim(cell.Text), theQueType, Nothing)
                request.pRepeat_Count = TheQueue.ping_behavior_RepeatCount
                request.pRepeat_WaitTime_MS = TheQueue.ping_behavior_RepeatTimeWait
                request.pPacket_TimeOut_MS_gt_500 = TheQueue.ping_behavior_PacketTimeOut
                request.pPacket_Opts_TTL = TheQueue.ping_behavior_OptionTTL
                request.pPacket_Opts_DontFrag = TheQueue.ping_behavior_OptionDontFragment
                request.pPacket_Buffer = TheQueue.ping_behavior_Buffer
                TheQueue.Add(request)
                queue_sites_of_range = True
            End If
        Next
    End Function

    Public Sub dispatchRequest(ByVal what_requested As Integer, ByVal wildCard As String)
        Select Case what_requested
            Case Popup_APPLICATION_POPUP_REQUEST_TYPES.ping
                getWorksheetSelectedData_Cell_Addr(CommandQueue.enum_RequestType.Ping)
            Case Popup_APPLICATION_POPUP_REQUEST_TYPES.ping_continuous
                getWorksheetSelectedData_Cell_Addr(CommandQueue.enum_RequestType.PingContinousInWindow)
            Case Popup_APPLICATION_POPUP_REQUEST_TYPES.nslookup
                getWorksheetSelectedData_Cell_Addr(CommandQueue.enum_RequestType.NsLookup)
            Case Popup_APPLICATION_POPUP_REQUEST_TYPES.tracert
                getWorksheetSelectedData_Cell_Addr(CommandQueue.enum_RequestType.TraceRouteInWindow)
            Case Popup_APPLICATION_POPUP_REQUEST_TYPES.SortIP
                Using sortDialog As New frmIPsort
                    sortDialog.ShowDialog()
                End Using
            Case Popup_APPLICATION_POPUP_REQUEST_TYPES.Connect_rdp : connect_to(connect_type.rdp)
            Case Popup_APPLICATION_POPUP_REQUEST_TYPES.Connect_HTTP : connect_to(connect_type.http)
            Case Popup_APPLICATION_POPUP_REQUEST_TYPES.Connect_HTTPS : connect_to(connect_type.https)
            Case Popup_APPLICATION_POPUP_REQUEST_TYPES.Connect_SSH : connect_to(connect_type.ssh)
            Case Popup_APPLICATION_POPUP_REQUEST_TYPES.Connect_Telnet : connect_to(connect_type.telnet)
            Case Popup_APPLICATION_POPUP_REQUEST_TYPES.Options
                ribbon_Do_settings("Options")
            Case Popup_APPLICATION_POPUP_REQUEST_TYPES.trim_clean
                act_on_selected_cells(CommandQueue.enum_ReportType.TrimClean)
            Case Popup_APPLICATION_POPUP_REQUEST_TYPES.sheet_insert_demo
                LOAD_Demo_Sheet1()
            Case Popup_APPLICATION_POPUP_REQUEST_TYPES.RemoveShading
                act_on_selected_cells(CommandQueue.enum_ReportType.RemoveShading)
            Case Popup_APPLICATION_POPUP_REQUEST_TYPES.RemoveComments
                act_on_selected_cells(CommandQueue.enum_ReportType.RemoveComments)
            Case Popup_APPLICATION_POPUP_REQUEST_TYPES.RemoveFontColor
                act_on_selected_cells(CommandQueue.enum_ReportType.RemoveFontColor)
            Case Popup_APPLICATION_POPUP_REQUEST_TYPES.GetLicense
                CallMaintenanceForm(wildCard)
        End Select
    End Sub

    Public Sub connect_to(ByVal how As connect_type)
        Select Case how
            Case connect_type.rdp : getWorksheetSelectedData_Cell_Addr(CommandQueue.enum_RequestType.launch_rdp)
            Case connect_type.http : getWorksheetSelectedData_Cell_Addr(CommandQueue.enum_RequestType.launch_http)
            Case connect_type.https : getWorksheetSelectedData_Cell_Addr(CommandQueue.enum_RequestType.launch_https)
            Case connect_type.ssh : getWorksheetSelectedData_Cell_Addr(CommandQueue.enum_RequestType.launch_ssh)
            Case connect_type.telnet : getWorksheetSelectedData_Cell_Addr(CommandQueue.enum_RequestType.launch_telnet)
        End Select
    End Sub

    '   the sheet actions work on every selected cell, through the queue's report
    Private Sub act_on_selected_cells(ByVal action As CommandQueue.enum_ReportType)
        Dim selected As Excel.Range = appLInk_xl.Selection
        For Each cell As Excel.Range In selected.Cells
            TheQueue.ReportNow(New CommandQueue.ActionRequestElements(cell.Worksheet, cell, action, cell.Text, CommandQueue.enum_RequestType._NONE_, Nothing), action)
        Next
    End Sub

    ''' <summary>
    ''' The cell where a result for the source cell goes, as the output select saved under that name
    ''' says: in its column and/or at its offsets; the next column when it names neither.
    ''' </summary>
    Friend Function resolve_output_cell(ByVal source As Excel.Range, ByVal outputSelect As String) As Excel.Range
        Dim place As New Settings_xl_SheetOutputSelect With {.SettingsKey = outputSelect}
        If place._ColumnSelectedValue <= 0 AndAlso Not place._OffsetChecked Then Return source.Offset(0, 1)
        Dim target As Excel.Range = source
        If place._ColumnSelectedValue > 0 Then target = source.Worksheet.Cells(source.Row, place._ColumnSelectedValue)
        If place._OffsetChecked Then target = target.Offset(place._OffsetRowValue, place._OffsetColValue)
        Return target
    End Function

    Private Function resolveCellWriteOUTCODE(ByVal IPAddress As System.Net.NetworkInformation.PingReply) As String
        Return IPAddress.Status.ToString
    End Function

    '   the row of the used range's cell that holds the reply's address; 0 when none does
    Private Function resolve_IPAddress_To_SiteCell_coordinate(ByVal sheet As Excel.Worksheet, ByVal IPAddress As System.Net.NetworkInformation.PingReply) As Integer
        For Each cell As Excel.Range In sheet.UsedRange.Cells
            If cell.Text = IPAddress.Address.ToString Then Return cell.Row
        Next
        Return 0
    End Function

    '   the row of the start cell and the column after it
    Private Sub resolve_IPQUERY_Columns_to_next_column_range(ByVal startCell As String, ByRef row As Integer, ByRef col As Integer)
        Dim start As Excel.Range = appLInk_xl.ActiveSheet.Range(startCell)
        row = start.Row
        col = start.Column + 1
    End Sub

    Private Function hackMedebug_mPollyHegleySheet(ByVal index As Integer) As Excel.Worksheet
        Return appLInk_xl.Worksheets(index)
    End Function

    '   the address of a site's field: the site's row, the field's column
    Private Function getSourceSheetCellForSiteAndField(ByVal sheet As Excel.Worksheet, ByVal site As Integer, ByVal field As Integer) As String
        Return sheet.Cells(site, field).Address
    End Function

#End Region

End Class
