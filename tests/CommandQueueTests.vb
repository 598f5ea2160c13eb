Imports lorriTo

Public Class CommandQueueTests

    ''' <summary>
    ''' Sets the number of pings per host, a 10 ms wait between them and a 1000 ms packet timeout,
    ''' so the tests finish quickly.
    ''' </summary>
    Private Shared Sub FastPings(host As Host, count As Integer)
        host.Addin.TheQueue.ping_behavior_RepeatCount = count
        host.Addin.TheQueue.ping_behavior_RepeatTimeWait = 10
        host.Addin.TheQueue.ping_behavior_PacketTimeOut = 1000
    End Sub

    <Fact>
    Public Sub APingClickOnTwoCellsWritesEachCellsStatistics()
        Using host As New Host("localhost", "127.0.0.1")
            FastPings(host, 3)
            host.Sheet.Range("A1:A2").Select()
            host.Click("Ping")
            ' Results land in column B because Host resets the output choice. On timeout, the
            ' assertion message shows both cells.
            Assert.True(Host.WaitFor(Function() host.Text("B1").Contains("sent") AndAlso host.Text("B2").Contains("sent")), host.Text("B1") & "|" & host.Text("B2"))
            Assert.Contains("localhost [127.0.0.1]: sent 3, received 3, lost 0 (100% success)", host.Text("B1"))
            Assert.Contains("127.0.0.1 [127.0.0.1]: sent 3, received 3, lost 0 (100% success)", host.Text("B2"))
            Assert.True(Host.WaitFor(Function() host.Addin.primaryForm.txt_ResultsDisplay.Text.Contains("localhost [127.0.0.1]: sent 3")))
        End Using
    End Sub

    <Fact>
    Public Sub AHostThatDoesNotResolveIsAReportedError()
        Using host As New Host("no-such-host.invalid")
            FastPings(host, 2)
            host.Click("Ping")
            Assert.True(Host.WaitFor(Function() host.Text("B1") <> ""))
            ' A name that does not resolve is written as the host followed by ": error: " instead
            ' of statistics.
            Assert.StartsWith("no-such-host.invalid: error: ", host.Text("B1"))
        End Using
    End Sub

    <Fact>
    Public Sub APingGivesUpAfterTheSetNumberOfTimeoutsInARow()
        Const ignoreEcho As String = "/proc/sys/net/ipv4/icmp_echo_ignore_all"
        Using host As New Host("127.0.0.1")
            FastPings(host, 10)
            host.Addin.TheQueue.ping_behavior_PacketTimeOut = 300
            host.Addin.TheQueue.ping_GiveUpOnTimeouts_checked = True
            host.Addin.TheQueue.ping_GiveUpOnTimeouts_Value = 2
            ' Writing 1 to this Linux kernel setting makes it ignore echo requests, so every ping
            ' times out. The Finally block restores it and the give-up count for later tests.
            IO.File.WriteAllText(ignoreEcho, "1")
            Try
                host.Click("Ping")
                Assert.True(Host.WaitFor(Function() host.Text("B1").Contains("sent")), host.Text("B1"))
            Finally
                IO.File.WriteAllText(ignoreEcho, "0")
                host.Addin.TheQueue.ping_GiveUpOnTimeouts_Value = 3
            End Try
            ' Ten pings are set, but the ping gives up after two timeouts in a row, so only two
            ' are sent.
            Assert.Contains("sent 2, received 0, lost 2 (0% success)", host.Text("B1"))
            Assert.EndsWith("gave up after 2 timeouts", host.Text("B1"))
        End Using
    End Sub

    <Fact>
    Public Sub LookupWritesTheAddressOfANameAndTheNameOfAnAddress()
        Using host As New Host("localhost", "127.0.0.1", "no-such-host.invalid")
            host.Sheet.Range("A1:A3").Select()
            host.Click("NsLookup")
            ' B3 is the last row, so the test waits on it alone before reading B1 and B2.
            Assert.True(Host.WaitFor(Function() host.Text("B3") <> ""))
            Assert.Contains("127.0.0.1", host.Text("B1"))
            Assert.Equal("localhost", host.Text("B2"))
            Assert.StartsWith("no-such-host.invalid: error: ", host.Text("B3"))
        End Using
    End Sub

    <Fact>
    Public Sub TheOutputQueueGivesItsEntriesBackInOrderAsReplyAndRequest()
        Dim first As New CommandQueue.ActionRequestElements With {.srcCellData = "first"}
        Dim second As New CommandQueue.ActionRequestElements With {.srcCellData = "second"}
        ' Entries come out first in, first out. A two-element array comes back as it went in. The
        ' four-element one, with its request first, comes back with slot 0 empty and the request
        ' in slot 1, as the asserts below show.
        theClsCMDQueue.GetInstance.enQueue(New Object() {Nothing, first})
        theClsCMDQueue.GetInstance.enQueue(New Object() {second, Nothing, CommandQueue.enum_ReportType.ToWKSheet, "x"})
        Assert.Equal(2, theClsCMDQueue.Count)
        Dim a = theClsCMDQueue.DeQueue().mideria_q_node_InteropBundle_PortValue
        Dim b = theClsCMDQueue.DeQueue().mideria_q_node_InteropBundle_PortValue
        Assert.Equal("first", CType(a(1), CommandQueue.ActionRequestElements).srcCellData)
        Assert.Null(b(0))
        Assert.Equal("second", CType(b(1), CommandQueue.ActionRequestElements).srcCellData)
        Assert.Equal(0, theClsCMDQueue.Count)
    End Sub

End Class
