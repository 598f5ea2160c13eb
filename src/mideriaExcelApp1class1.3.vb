Imports System.Net.NetworkInformation
Imports System.ComponentModel
Imports System.Threading.ThreadPool


Imports DevComponents.DotNetBar
Imports Microsoft.VisualBasic.Strings

Imports AddinExpress.MSO
Imports Excel = Microsoft.Office.Interop.Excel

<LicenseProvider(GetType(Global.Licensing.ActivationLicenseProvider))>
<System.Runtime.InteropServices.ProgId("IP Tools for Excel")>
<System.Runtime.InteropServices.Guid("64CE8CC7-2D8A-4BE7-8B26-AFD912C0425C")>
Partial Public Class mideriaExcelApp1class1

#Region " begin "

    Inherits AddinExpress.MSO.ADXAddinModule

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
        lookupEveryHours = TimeSpan.FromTicks(lastRunEstSpan).TotalHours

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

        mideriaExcel1.ribbonEnableGUI(True)

        ' The menu text is copied after the ribbon is enabled, so the menu item shows the same
        ' start or stop label as the ribbon.
        _FORM_IPTOOLSFOREXCEL.ToolstripExcelApp3_StartMiniPingsToolStripMenuItem.Text = mideriaExcel1.ribbonStartStop_MiniPingsText

        '   enque a request to read the ping from the friendly settings
        If mideriaExcel1.run_once_on_start = 0 Then
            ' Settings are requested only while run_once_on_start is 0, and "ALL" asks for every
            ' setting at once.
            mideriaExcel1.ribbon_Do_settings("ALL")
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
        dispatchProcessWHEN_former_was_a_ThingNow_is_a_doIt_with(what_requested, wildCard)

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
            mideriaWKS.api_REGISTER_sheet_Specials_with_overrides(Me)
        End If

    End Sub                 '   setDemoSheetOverrides


    '------------------------------------------------------------------------
    '
    '   grab the selected cell and range addresses from the form
    '
    Public Function getWorksheetSelectedData_Cell_Addr(ByVal theQueType As CommandQueue.enum_RequestType) As Boolean

        '   grab the master list from the current sheet:
        _ARRAY_IP_Site_pReSeT = _FORM_IPTOOLSFOREXCEL.ButtonExcelApp1_Select_Cell.Tag & ":" & _
                        _FORM_IPTOOLSFOREXCEL.ButtonExcelApp1_Select_Range.Tag

        ' The preset is the cell button's Tag, then a colon, then the range button's Tag. For
        ' example "A1" and "B10" give "A1:B10". An unset Tag adds nothing, which leaves a bare
        ' colon on that side.
        Return copy_MANIFEST_sites_to_text_NOW(_ARRAY_IP_Site_pReSeT, theQueType)

    End Function         ' getWorksheetSelectedData_Cell_Addr



    '------------------------------------------------------------------------
    Public Sub getPingSettingsUpdate()
        ' Each setting is written as one key=value line. For example, a slider value of 5 gives
        ' "pingSettingsOldStyle=5".
        _sw_local_ONLY.WriteLine("pingSettingsOldStyle=" & _FORM_IPTOOLSFOREXCEL.sliderPing.Value)
    End Sub '   getPingSettingsUpdate

    Public Sub getLookupSettingsUpdate()
        _sw_local_ONLY.WriteLine("lookupEveryHoursOldStyle=" & _FORM_IPTOOLSFOREXCEL.lookupEveryHours)
        ' The same hours value goes out under both the old key and the new key, so a reader of
        ' either key gets it.
        _sw_local_ONLY.WriteLine("lookupEveryHours=" & _FORM_IPTOOLSFOREXCEL.lookupEveryHours)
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
        que_node(0) = wks
        ' Slot 0 is replaced below by the built request element, while slots 1 to 3 go to the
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
        theClsCMDQueue.GetInstance.enQueue_MideriaTheKewlGavelVer02_THEONLYWAY(que_node)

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
        Dim theT As CommandQueue.mideria_q_node_InteropBundle = theClsCMDQueue.DeQueue_MideriaTheKewlGavelVer02_THEONLYWAY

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

        ' Only None, PingTheSite and MINI_PING requests are handed on. Any other type is dequeued
        ' and dropped with nothing written.
        Select Case args.RequestType

            Case CommandQueue.enum_RequestType.None,
                     CommandQueue.enum_RequestType.PingTheSite,
                     CommandQueue.enum_RequestType.MINI_PING

                RecordPingFailure(args, IPAddress)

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
                 CommandQueue.enum_RequestType.PingTheSite,
                 CommandQueue.enum_RequestType.MINI_PING

                '------------

                Dim row As Integer
                Dim col As Integer

                Dim CellRange As Excel.Range =
                        args.RangeOfInterest

                ' Each request carries its own sheet, and the status is written to that sheet, not
                ' to the main sheet of interest.
                Dim CellSheet As Excel.Worksheet =
                        args.SheetOfInterest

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
    Private Sub RecordPingFailure(ByRef args As CommandQueue.ActionRequestElements,
                       ByRef IPAddress As System.Net.NetworkInformation.PingReply)

    End Sub         '   RecordPingFailure()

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

    End Function

#End Region


End Class
