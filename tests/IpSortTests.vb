Imports lorriTo

''' <summary>
''' Tests the IP arithmetic helpers on a single shared instance and drives the Sort IP dialog
''' through a Host wrapping a worksheet. The dialog tests all go through SortWith, which registers
''' the dialog callback before clicking the command so the callback can configure the dialog and
''' press Sort once it opens. The sheet is then read back to check the rows after sorting.
''' </summary>
Public Class IpSortTests

    Private ReadOnly ip As New class_MIDERIA_IP_FUNCTIONS()

    <Fact>
    Public Sub NetworkCalculationsOnA24A30A32AndABadMask()
        Assert.Equal("192.168.1.0", ip.calcNetworkAddress("192.168.1.77", "255.255.255.0"))
        Assert.Equal("192.168.1.255", ip.calcBroadcastAddress("192.168.1.77", "255.255.255.0"))
        Assert.Equal(254, ip.getHostCountFromMask("255.255.255.0"))
        Assert.Equal(24, ip.getMaskLengthFromIP("255.255.255.0"))
        Assert.True(ip.checkIPisNetworkNumber("192.168.1.0", "255.255.255.0"))
        Assert.False(ip.checkIPisNetworkNumber("192.168.1.77", "255.255.255.0"))

        ' 5 is 00000101; ANDed with 252 (11111100) it gives 4, and ORed with the inverted 3 it
        ' gives 7. A /30 has 2 host bits, so 2^2 - 2 = 2 hosts.
        Assert.Equal("10.0.0.4", ip.calcNetworkAddress("10.0.0.5", "255.255.255.252"))
        Assert.Equal("10.0.0.7", ip.calcBroadcastAddress("10.0.0.5", "255.255.255.252"))
        Assert.Equal(2, ip.getHostCountFromMask("255.255.255.252"))
        Assert.Equal("255.255.255.252", ip.convertMaskLengthToIP(30))

        ' With a /32 mask, the network and broadcast are both the address itself, and the host
        ' count is 1 rather than 2^0 - 2.
        Assert.Equal("10.1.2.3", ip.calcNetworkAddress("10.1.2.3", "255.255.255.255"))
        Assert.Equal("10.1.2.3", ip.calcBroadcastAddress("10.1.2.3", "255.255.255.255"))
        Assert.Equal(1, ip.getHostCountFromMask("255.255.255.255"))

        ' A mask whose one-bits are not contiguous is refused: the address functions return an
        ' empty string and the counts return 0. A prefix length above 32 is refused the same way.
        Assert.Equal("", ip.calcNetworkAddress("10.1.2.3", "255.0.255.0"))
        Assert.Equal("", ip.calcBroadcastAddress("10.1.2.3", "255.0.255.0"))
        Assert.Equal(0, ip.getHostCountFromMask("255.0.255.0"))
        Assert.Equal(0, ip.getMaskLengthFromIP("255.0.255.0"))
        Assert.Equal("", ip.convertMaskLengthToIP(33))
    End Sub

    <Fact>
    Public Sub ConversionsAndAddressChecksRefuseWhatIsNotAnAddress()
        ' 192*16777216 + 168*65536 + 1*256 + 1 = 3232235777, which is larger than Int32 can hold,
        ' so the value is a Long.
        Assert.Equal(3232235777L, ip.convertIPtoInteger("192.168.1.1"))
        Assert.Equal("192.168.1.1", ip.convertIntegerToIP(3232235777L))
        ' A second argument of 1 pads each octet to eight binary digits. Without it, an octet of 1
        ' stays as the single digit 1, and convertBinaryToIP accepts that unpadded form.
        Assert.Equal("11000000.10101000.00000001.00000001", ip.convertIPtoBinary("192.168.1.1", 1))
        Assert.Equal("11000000.10101000.1.1", ip.convertIPtoBinary("192.168.1.1"))
        Assert.Equal("192.168.1.1", ip.convertBinaryToIP("11000000.10101000.1.1"))
        ' An octet of 300 is out of range and gives 0, while a negative integer gives an empty
        ' string. A three-part address, or octets that are not binary digits, also give an empty
        ' string.
        Assert.Equal(0L, ip.convertIPtoInteger("300.1.1.1"))
        Assert.Equal("", ip.convertIntegerToIP(-1))
        Assert.Equal("", ip.convertIPtoBinary("1.2.3"))
        Assert.Equal("", ip.convertBinaryToIP("1.2.3.4"))
        Assert.True(ip.checkIPisGoodAddress("10.1.1.1"))
        Assert.False(ip.checkIPisGoodAddress("10.1.1.1", 1))
        Assert.False(ip.checkIPisGoodAddress("172.20.0.1", 1))
        Assert.True(ip.checkIPisGoodAddress("8.8.8.8", 1))
        Assert.False(ip.checkIPisGoodAddress("1.2.3.x"))
        Assert.False(ip.checkIPisGoodAddress("0.0.0.0"))
    End Sub

    ''' <summary>Clicks Sort IP; the dialog is set up by setUp, sorts, and is closed.</summary>
    Private Shared Sub SortWith(host As Host, setUp As Action(Of frmIPsort))
        Host.CloseNextDialog(Of frmIPsort)(Sub(dialog)
                                               ' Each dialog starts with no current cell, so Delete
                                               ' Level in the last test acts only on the row that
                                               ' test selects.
                                               dialog.dg_1.CurrentCell = Nothing
                                               setUp(dialog)
                                               dialog.btn_Sort.PerformClick()
                                           End Sub)
        host.Click("Sort IP")
    End Sub

    <Fact>
    Public Sub SortIpOrdersAddressesByTheirValueBelowTheHeaderRow()
        Using host As New Host("Address", "10.0.0.10", "10.0.0.9", "9.1.1.1")
            ' Column B gets a tag for each row so the test can check that whole rows move
            ' together, not just column A.
            For row = 1 To 4
                host.Sheet.Cells(row, 2).Value = "name" & row
            Next
            SortWith(host, Sub(dialog)
                               Assert.Equal(2, dialog.dg_1.Rows.Count)
                               ' The sort level names its column by the text in the header row.
                               Assert.Equal("Column A: Address", dialog.dg_1.Rows(0).Cells(1).Value)
                               Assert.True(dialog.GroupPanel1.Visible)
                               ' Ticking the first cell enables this level for the sort.
                               dialog.dg_1.Rows(0).Cells(0).Value = True
                           End Sub)
            Assert.Equal({"Address", "9.1.1.1", "10.0.0.9", "10.0.0.10"}, {"A1", "A2", "A3", "A4"}.Select(AddressOf host.Text))
            Assert.Equal({"name1", "name4", "name3", "name2"}, {"B1", "B2", "B3", "B4"}.Select(AddressOf host.Text))
        End Using
    End Sub

    <Fact>
    Public Sub SortIpSortsTextDescendingOrCaseSensitiveAndLeavesTheHeaderRows()
        Using host As New Host("Name", "Header 2", "apple", "Banana", "cherry")
            SortWith(host, Sub(dialog)
                               ' A header count of 2 keeps both A1 and A2 out of the sort.
                               dialog.chk_HeaderRow_cnt.Value = 2
                               dialog.dg_1.Rows(0).Cells(0).Value = True
                               dialog.dg_1.Rows(0).Cells(2).Value = "Descending"
                           End Sub)
            ' Descending and case-insensitive gives cherry > Banana > apple.
            Assert.Equal({"Name", "Header 2", "cherry", "Banana", "apple"}, {"A1", "A2", "A3", "A4", "A5"}.Select(AddressOf host.Text))
            SortWith(host, Sub(dialog)
                               dialog.chk_HeaderRow_cnt.Value = 2
                               dialog.chk_CaseSensitive.Checked = True
                               dialog.dg_1.Rows(0).Cells(0).Value = True
                           End Sub)
            ' Case-sensitive ascending puts uppercase "Banana" ahead of both lowercase words.
            Assert.Equal({"Name", "Header 2", "Banana", "apple", "cherry"}, {"A1", "A2", "A3", "A4", "A5"}.Select(AddressOf host.Text))
        End Using
    End Sub

    <Fact>
    Public Sub AddLevelAddsARowAndDeleteLevelRemovesTheSelectedOne()
        Using host As New Host("a", "b")
            host.Sheet.Cells(1, 2).Value = "x"
            SortWith(host, Sub(dialog)
                               ' Add Level appends a third row that defaults to column A.
                               dialog.btn_AddLevel.PerformClick()
                               Assert.Equal(3, dialog.dg_1.Rows.Count)
                               Assert.Equal("Column A: a", dialog.dg_1.Rows(2).Cells(1).Value)
                               dialog.dg_1.CurrentCell = dialog.dg_1.Rows(1).Cells(1)
                               dialog.btn_DeleteLevel.PerformClick()
                               ' Deleting the middle row leaves the first row and the added row,
                               ' and both name column A.
                               Assert.Equal({"Column A: a", "Column A: a"}, dialog.dg_1.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(1).Value)))
                           End Sub)
        End Using
    End Sub

End Class
