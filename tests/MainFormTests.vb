Imports lorriTo

''' <summary>
''' Checks that the main form accepts display text from a background thread, and that its task list
''' and waiting count follow the command queue while pings to a selected range run. Checking an item
''' in the list aborts that task before it writes a result.
''' </summary>
Public Class MainFormTests

    <Fact>
    Public Sub TextFromTheWorkerThreadLandsInTheDisplayAndClearEmptiesIt()
        Using host As New Host()
            Dim window = host.Addin.primaryForm
            ' Writing from a non-UI thread means the text shows up asynchronously, so the test
            ' polls with WaitFor instead of reading it right away.
            Dim worker As New Threading.Thread(Sub() window.SETTEXT_txt_ResultsDisplay("from the worker"))
            worker.Start()
            worker.Join()
            Assert.True(Host.WaitFor(Function() window.txt_ResultsDisplay.Text.Contains("from the worker")))
            window.btn_ClearResultsDisplay.PerformClick()
            Assert.Equal("", window.txt_ResultsDisplay.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TheCountsAndTheTaskListFollowTheQueueAndAnAbortedTaskIsSkipped()
        Using host As New Host("localhost", "127.0.0.1", "127.0.0.2")
            Dim window = host.Addin.primaryForm
            ' Two pings one second apart keep every task queued long enough to see all three
            ' listed.
            host.Addin.TheQueue.ping_behavior_RepeatCount = 2
            host.Addin.TheQueue.ping_behavior_RepeatTimeWait = 1000
            host.Sheet.Range("A1:A3").Select()
            host.Click("Ping")
            Assert.True(Host.WaitFor(Function() window.lst_ActiveTasks.Items.Count = 3))
            Assert.Equal({"$A$1", "$A$2", "$A$3"}, window.lst_ActiveTasks.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text))
            Assert.Equal("127.0.0.2", window.lst_ActiveTasks.Items(2).SubItems(2).Text)
            ' Three tasks are listed but only two count as waiting, because one is already
            ' running.
            Assert.Equal("Tasks waiting: 2", window.btn_lbl_TaskWaitingCount.Text)
            window.lst_ActiveTasks.Items(2).Checked = True
            Assert.True(Host.WaitFor(Function() window.lst_ActiveTasks.Items.Count = 0))
            Assert.Contains("sent 2", host.Text("B2"))
            Assert.Equal("", host.Text("B3"))
            Assert.Equal("Tasks waiting: 0", window.btn_lbl_TaskWaitingCount.Text)
        End Using
    End Sub

End Class
