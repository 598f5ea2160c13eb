#Region "Imports"
Option Explicit On
Option Strict On
Imports System
Imports System.Management
Imports System.Runtime.InteropServices
Imports System.Net
Imports System.Net.NetworkInformation
#End Region

Public Class class_MIDERIA_IP_FUNCTIONS

#Region "Public Declarations"

    ''' <summary>
    ''' Value type, so callers receive a copy, and its string fields stay Nothing until assigned.
    ''' </summary>
    Structure ipHostInformation

        Public ipAddress As String
        Public ipMask As String
        Public ipDefaultGateway As String
        Public ipDNSserver As String

    End Structure

#End Region

#Region "Private Declarations"
    ''' <summary>
    ''' Declare binds to the Windows dnsapi.dll export that takes no arguments, and its Boolean
    ''' result is marshaled as a 4-byte Win32 BOOL. A missing export is only detected when the
    ''' function is first called, not when the class loads.
    ''' </summary>
    Private Declare Function DnsFlushResolverCache Lib "dnsapi.dll" () As Boolean
#End Region

#Region "Public Methods"

    ''' <summary>
    ''' The Excel application whose active sheet create_IP reads.
    ''' </summary>
    Private m_ExcelApp As Microsoft.Office.Interop.Excel._Application

    Public Sub New()
    End Sub

    Public Sub New(ByVal excelApp As Microsoft.Office.Interop.Excel._Application)
        m_ExcelApp = excelApp
    End Sub

    ''' <summary>
    ''' A failed flush comes back as False, but a missing library or entry point raises an exception
    ''' to the caller instead.
    ''' </summary>
    Public Function DNS_ClearCache() As Boolean
        Return DnsFlushResolverCache()
    End Function
    Public Function GetThisHostIP_Addresses() As ipHostInformation

        Dim r_ipHostInformation As New ipHostInformation

        ' The first interface that is up and has an IPv4 address other than loopback.
        For Each nic As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
            If nic.OperationalStatus <> OperationalStatus.Up OrElse nic.NetworkInterfaceType = NetworkInterfaceType.Loopback Then Continue For
            Dim props As IPInterfaceProperties = nic.GetIPProperties()
            Dim unicast As UnicastIPAddressInformation = props.UnicastAddresses.FirstOrDefault(Function(u) u.Address.AddressFamily = Sockets.AddressFamily.InterNetwork)
            If unicast Is Nothing Then Continue For
            r_ipHostInformation.ipAddress = unicast.Address.ToString()
            r_ipHostInformation.ipMask = If(unicast.IPv4Mask Is Nothing, "", unicast.IPv4Mask.ToString())
            r_ipHostInformation.ipDefaultGateway = props.GatewayAddresses.Select(Function(g) g.Address.ToString()).FirstOrDefault()
            r_ipHostInformation.ipDNSserver = props.DnsAddresses.Select(Function(d) d.ToString()).FirstOrDefault()
            Exit For
        Next

        GetThisHostIP_Addresses = r_ipHostInformation


    End Function

    Public Function GetThisDNSserverIP_Addresses() As String()
        Return NetworkInterface.GetAllNetworkInterfaces().Where(Function(n) n.OperationalStatus = OperationalStatus.Up) _
            .SelectMany(Function(n) n.GetIPProperties().DnsAddresses).Select(Function(d) d.ToString()).Distinct().ToArray()
    End Function

    ''' <summary>
    ''' True for a valid dotted quad other than 0.0.0.0 and 255.255.255.255; with FollowRFC_1918 set,
    ''' the private ranges 10/8, 172.16/12 and 192.168/16 are not good either.
    ''' </summary>
    Public Function checkIPisGoodAddress(ByVal ip_address As String, Optional ByVal FollowRFC_1918 As Short = 0) As Boolean
        Dim value As Long
        If Not TryParseIP(ip_address, value) OrElse value = 0 OrElse value = &HFFFFFFFFL Then Return False
        If FollowRFC_1918 <> 0 AndAlso ((value >> 24) = 10 OrElse (value >> 20) = &HAC1 OrElse (value >> 16) = &HC0A8) Then Return False
        Return True
    End Function
    Public Function checkIPisNetworkNumber(ByVal ip_address As String, ByVal mask As String) As Boolean
        Dim network As String = calcNetworkAddress(ip_address, mask)
        Return network <> "" AndAlso convertIPtoInteger(ip_address) = convertIPtoInteger(network)
    End Function
    Public Function calcNetworkAddress(ByVal ip_address As String, ByVal mask As String) As String
        Dim ip As Long, maskValue As Long
        If Not TryParseIP(ip_address, ip) OrElse getMaskLength(mask, maskValue) < 0 Then Return ""
        Return convertIntegerToIP(ip And maskValue)
    End Function
    Public Function convertIPtoInteger(ByVal ip_address As String) As Long
        Dim value As Long
        TryParseIP(ip_address, value)
        Return value
    End Function
    Public Function convertIntegerToIP(ByVal from_value As Long) As String
        If from_value < 0 OrElse from_value > &HFFFFFFFFL Then Return ""
        Return String.Join(".", {24, 16, 8, 0}.Select(Function(shift) ((from_value >> shift) And 255).ToString()))
    End Function
    ''' <summary>
    ''' Dotted binary octets, such as 11000000.10101000.1.1, to a dotted quad; "" when not valid.
    ''' </summary>
    Public Function convertBinaryToIP(ByVal from_value As String) As String
        Dim octets() As String = If(from_value, "").Split("."c)
        If octets.Length <> 4 Then Return ""
        Dim value As Long = 0
        For Each octet As String In octets
            If octet.Length = 0 OrElse octet.Length > 8 OrElse octet.Any(Function(c) c <> "0"c AndAlso c <> "1"c) Then Return ""
            value = value * 256 + Convert.ToInt64(octet, 2)
        Next
        Return convertIntegerToIP(value)
    End Function
    ''' <summary>
    ''' A dotted quad to dotted binary octets; with if_pad_length set each octet has 8 digits.
    ''' </summary>
    Public Function convertIPtoBinary(ByVal from_value As String, Optional ByVal if_pad_length As Short = 0) As String
        Dim value As Long
        If Not TryParseIP(from_value, value) Then Return ""
        Return String.Join(".", {24, 16, 8, 0}.Select(Function(shift) Convert.ToString((value >> shift) And 255, 2).PadLeft(If(if_pad_length <> 0, 8, 1), "0"c)))
    End Function
    ''' <summary>
    ''' The prefix length of a mask such as 255.255.255.0 (24); 0 when it is not a mask.
    ''' </summary>
    Public Function getMaskLengthFromIP(ByVal mask As String) As Integer
        Return Math.Max(getMaskLength(mask, 0), 0)
    End Function
    Public Function convertMaskLengthToIP(ByVal mask As Integer) As String
        If mask < 0 OrElse mask > 32 Then Return ""
        Return convertIntegerToIP((&HFFFFFFFFL << (32 - mask)) And &HFFFFFFFFL)
    End Function
    Public Function calcBroadcastAddress(ByVal ip_address As String, ByVal mask As String) As String
        Dim ip As Long, maskValue As Long
        If Not TryParseIP(ip_address, ip) OrElse getMaskLength(mask, maskValue) < 0 Then Return ""
        Return convertIntegerToIP((ip And maskValue) Or (&HFFFFFFFFL Xor maskValue))
    End Function
    ''' <summary>
    ''' Usable hosts under the mask: 254 for a /24, 2 for a /30 and a /31, 1 for a /32; 0 for a bad mask.
    ''' </summary>
    Public Function getHostCountFromMask(ByVal mask As String) As Integer
        Dim length As Integer = getMaskLength(mask, 0)
        If length < 0 Then Return 0
        If length >= 31 Then Return 33 - length
        Return CInt(2 ^ (32 - length)) - 2
    End Function

    ''' <summary>
    ''' Labels each row of the sort dialog's grid with the column it sorts by (its Tag; a new row takes
    ''' the column after the row above it) and that column's first cell of the used range; text gets
    ''' the last label.
    ''' </summary>
    Public Sub create_IP(ByVal grid As System.Windows.Forms.DataGridView, ByRef text As String)
        Dim used As Microsoft.Office.Interop.Excel.Range = CType(m_ExcelApp.ActiveSheet, Microsoft.Office.Interop.Excel.Worksheet).UsedRange
        Dim columns As Integer = used.Columns.Count
        For i As Integer = 0 To grid.Rows.Count - 1
            Dim row As System.Windows.Forms.DataGridViewRow = grid.Rows(i)
            If row.Tag Is Nothing Then row.Tag = If(i = 0, used.Column, used.Column + (CInt(grid.Rows(i - 1).Tag) - used.Column + 1) Mod columns)
            Dim col As Integer = CInt(row.Tag)
            text = "Column " & frmIPsort.ExcelColNum_ToLetter(col) & ": " & CStr(used.Item(1, col - used.Column + 1).Text)
            row.Cells(1).Value = text
        Next
    End Sub
#End Region

#Region "Private Methods"
    ''' <summary>
    ''' A dotted quad of four numbers 0 to 255 to its 32-bit value.
    ''' </summary>
    Private Shared Function TryParseIP(ByVal ip_address As String, ByRef value As Long) As Boolean
        value = 0
        Dim octets() As String = If(ip_address, "").Trim().Split("."c)
        If octets.Length <> 4 Then Return False
        Dim total As Long = 0
        For Each octet As String In octets
            Dim n As Integer
            If octet.Length = 0 OrElse octet.Length > 3 OrElse Not octet.All(AddressOf Char.IsDigit) OrElse Not Integer.TryParse(octet, n) OrElse n > 255 Then Return False
            total = total * 256 + n
        Next
        value = total
        Return True
    End Function

    ''' <summary>
    ''' The prefix length of a contiguous mask, and its value; -1 when it is not a mask.
    ''' </summary>
    Private Shared Function getMaskLength(ByVal mask As String, ByRef value As Long) As Integer
        If Not TryParseIP(mask, value) Then Return -1
        For length As Integer = 0 To 32
            If value = ((&HFFFFFFFFL << (32 - length)) And &HFFFFFFFFL) Then Return length
        Next
        Return -1
    End Function
#End Region


End Class
