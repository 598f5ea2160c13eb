Imports lorriTo
Imports Excel = Microsoft.Office.Interop.Excel

Public Class AddinJobTests

    <Fact>
    Public Sub TheSheetActionsChangeOnlyTheSelectedCells()
        ' A1 holds a tab and A2 holds Chr(7). Trim/Clean drops such control characters, trims both
        ' ends and shrinks inner runs of spaces to one space. So " a", tab, "b " becomes "ab", and
        ' "  c", Chr(7), "   e  " becomes "c e".
        Using host As New Host(" a" & vbTab & "b ", "  c" & Chr(7) & "   e  ", " d ")
            For Each cell As Excel.Range In host.Sheet.Range("A1:A3").Cells
                cell.AddComment("note")
                cell.Interior.Color = 255
                cell.Font.Color = 65280
            Next
            ' Only A1:A2 are selected. A3 got the same comment and colours, so it shows that every
            ' action stops at the selection.
            host.Sheet.Range("A1:A2").Select()
            For Each action In {"Remove comments", "Remove shading", "Remove font color", "Trim/Clean"}
                host.Click(action)
            Next
            For Each address In {"A1", "A2"}
                Dim cell = host.Sheet.Range(address)
                Assert.Null(cell.Comment)
                Assert.Equal(Excel.xlNone, CInt(cell.Interior.ColorIndex))
                Assert.Equal(Excel.xlAutomatic, CInt(cell.Font.ColorIndex))
            Next
            Assert.Equal("ab", host.Text("A1"))
            Assert.Equal("c e", host.Text("A2"))
            Dim untouched = host.Sheet.Range("A3")
            Assert.Equal("note", untouched.Comment.Text())
            Assert.Equal(255, CInt(untouched.Interior.Color))
            Assert.Equal(65280, CInt(untouched.Font.Color))
            Assert.Equal(" d ", host.Text("A3"))
        End Using
    End Sub

    <Fact>
    Public Sub SortIpAndTheMaintenanceDialogWriteTheirText()
        Using host As New Host()
            host.Sheet.Range("C2").Select()
            host.Addin.sort_IP()
            Assert.Equal("sort_IP", host.Text("C2"))
            host.Sheet.Range("C3").Select()
            ' The click opens frmSplash1 modally, which would block the test. The timer must be
            ' set up before the click so it can close that dialog once it shows.
            host.CloseNextDialog(Of frmSplash1)()
            host.Click("Get license")
            Assert.Equal("Get license", host.Text("C3"))
            ' The error text goes to the active cell, C3, replacing the action name the click
            ' wrote there.
            host.Addin.ERROR_sheet_writer(New InvalidOperationException("no such site"))
            Assert.StartsWith("*ERROR: Macro:", host.Text("C3"))
            Assert.Contains("no such site", host.Text("C3"))
        End Using
    End Sub

    <Fact>
    Public Sub TheFirstClickWritesThePingAndLookupSettingsOnce()
        Dim file = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "IP Tools for Excel", "settings.txt")
        ' The file must be absent at the start. The settings are written on the first click only,
        ' so deleting the file after that click and clicking again leaves no file.
        IO.File.Delete(file)
        Using host As New Host("localhost")
            host.Addin.primaryForm.sliderPing.Value = 7
            host.Click("Insert demo sheet")
            ' The slider's value 7 lands in pingSettingsOldStyle, and both lookup settings are
            ' written as 0.
            Assert.Equal({"pingSettingsOldStyle=7", "lookupEveryHoursOldStyle=0", "lookupEveryHours=0"}, IO.File.ReadAllLines(file))
            IO.File.Delete(file)
            host.Click("Insert demo sheet")
            Assert.False(IO.File.Exists(file))
        End Using
    End Sub

    <Fact>
    Public Sub ABadOutputTypeShowsItsMessageAndQueuesNothing()
        Using host As New Host("localhost")
            Dim message As String = Nothing
            ' The message box draws its text itself: read it from the box's own fields.
            Host.CloseNextDialog(Of Form)(Sub(box) message = String.Join(" ", box.GetType().GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                                                   Where(Function(f) f.FieldType Is GetType(String)).Select(Function(f) f.GetValue(box))))
            ' RemoveComments is not an output type. Enqueueing with it shows a message box, which
            ' the timer above closes, and adds nothing to the shared queue.
            host.Addin.clsCTNWcmdQueue_enQueue_ForOutput(host.Sheet, host.Sheet.Range("B1"), CommandQueue.enum_ReportType.RemoveComments, "x")
            Assert.Contains("bad ActionRequestType", message)
            Assert.Equal(0, theClsCMDQueue.Count)
        End Using
    End Sub

    <Fact>
    Public Sub InsertDemoSheetAddsASheetOfLocalHostNames()
        Using host As New Host("10.0.0.1")
            host.Click("Insert demo sheet")
            Dim demo = CType(host.App.ActiveSheet, Excel.Worksheet)
            ' The demo sheet is a new sheet that becomes the active one, and A1:A3 of it is left
            ' selected.
            Assert.NotSame(host.Sheet, demo)
            Assert.Equal("localhost", CStr(demo.Range("A1").Text))
            Assert.Equal("$A$1:$A$3", CType(host.App.Selection, Excel.Range).Address)
        End Using
    End Sub

    ''' <summary>
    ''' Stores /bin/sh for each kind of program, adding "KIND host" to a file; gives the file's lines
    ''' once count of them are there, after the clicks.
    ''' </summary>
    Private Shared Function Started(kinds As String(), count As Integer, clicks As Action) As String()
        ' Each kind's program is /bin/sh, with arguments that append the kind and the {0}
        ' placeholder to a temp file. The tests show {0} becomes the host: kind RDP with host
        ' desk1.example gives the line "RDP desk1.example".
        Dim out = IO.Path.GetTempFileName()
        For Each kind In kinds
            SaveSetting(CommandQueue.C_SETTINGS_APP, CommandQueue.C_SETTINGS_SECTION, kind & "_Program", "/bin/sh")
            SaveSetting(CommandQueue.C_SETTINGS_APP, CommandQueue.C_SETTINGS_SECTION, kind & "_Arguments", "-c ""echo " & kind & " {0} >> " & out & """")
        Next
        Try
            clicks()
            Host.WaitFor(Function() IO.File.ReadAllLines(out).Length >= count)
            ' The lines are sorted because the programs can finish in any order. If WaitFor times
            ' out, fewer lines come back and the caller's assertion shows them.
            Return IO.File.ReadAllLines(out).OrderBy(Function(l) l).ToArray()
        Finally
            ' DeleteSetting removes the whole section, not just the keys saved above.
            DeleteSetting(CommandQueue.C_SETTINGS_APP, CommandQueue.C_SETTINGS_SECTION)
            IO.File.Delete(out)
        End Try
    End Function

    <Fact>
    Public Sub TheRdpContextItemStartsTheRdpProgramWithTheHost()
        Using host As New Host("desk1.example")
            Assert.Equal({"RDP desk1.example"}, Started({"RDP"}, 1, Sub() host.Click("Connect (RDP)")))
        End Using
    End Sub

    <Fact>
    Public Sub PingContinuousAndTracertStartTheirProgramsForEachSelectedHost()
        Using host As New Host("h1.example", "h2.example")
            host.Sheet.Range("A1:A2").Select()
            ' Two hosts times two kinds gives the four lines waited for.
            Dim lines = Started({"PING", "TRACERT"}, 4, Sub()
                                                          host.Click("Ping continuous")
                                                          host.Click("Tracert")
                                                      End Sub)
            Assert.Equal({"PING h1.example", "PING h2.example", "TRACERT h1.example", "TRACERT h2.example"}, lines)
        End Using
    End Sub

End Class
