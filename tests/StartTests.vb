Imports Excel = Microsoft.Office.Interop.Excel

''' <summary>
''' Starts the add-in in a Host and checks the command bar it builds, the queue, and the visible
''' main form with A1 selected. It also opens each dialog once to confirm it shows with its
''' resources.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub TheHostStartsTheAddinAndItBuildsItsCommandBar()
        Using host As New Host("localhost")
            ' Buttons are matched in order, so adding or moving one changes this list.
            Dim bar = host.Addin.CommandBars().Single(Function(b) b.CommandBarName = "IP Tools for Excel")
            Dim captions = bar.Controls.Select(Function(c) c.Caption).ToList()
            Assert.Equal({"Ping", "Ping continuous", "NsLookup", "Tracert", "Sort IP", "Connect", "Options", "Trim/Clean",
                          "Insert demo sheet", "Actions", "Get license"}, captions)
            Assert.NotNull(host.Addin.TheQueue)
            Assert.True(host.Addin.primaryForm.Visible)
            Assert.Equal("A1", host.Addin.primaryForm.btn_Select_Cell.Tag)
        End Using
    End Sub

    <Fact>
    Public Sub TheDialogsOpenWithTheirResources()
        Using host As New Host("10.0.0.1")
            ' Each dialog is shown, given a pass of the message loop so its resources can load,
            ' checked for visibility by name, and then disposed.
            For Each dialog As Form In {New lorriTo.frmMsgBox(), New lorriTo.frmSplash1(), New lorriTo.frmDemoInformation(), New lorriTo.frmIPsort()}
                dialog.Show()
                Application.DoEvents()
                Assert.True(dialog.Visible, dialog.Name)
                dialog.Dispose()
            Next
        End Using
    End Sub

End Class
