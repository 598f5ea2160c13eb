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
    ''' A failed flush comes back as False, but a missing library or entry point raises an exception
    ''' to the caller instead.
    ''' </summary>
    Public Function DNS_ClearCache() As Boolean
        Return CBool(DnsFlushResolverCache())
    End Function
    Public Function GetThisHostIP_Addresses() As ipHostInformation

        Dim r_ipHostInformation As New ipHostInformation

        GetThisHostIP_Addresses = r_ipHostInformation


    End Function

    Public Function GetThisDNSserverIP_Addresses() As String()
        Return Nothing
    End Function

    Public Function checkIPisGoodAddress(ByVal ip_address As String, Optional ByVal FollowRFC_1918 As Short = 0) As Boolean
        Return True
    End Function
    Public Function checkIPisNetworkNumber(ByVal ip_address As String, ByVal mask As String) As Boolean
        Return True
    End Function
    Public Function calcNetworkAddress(ByVal ip_address As String, ByVal mask As String) As String
        Return ""
    End Function
    Public Function convertIPtoInteger(ByVal ip_address As String) As Long
        Return 0
    End Function
    Public Function convertIntegerToIP(ByVal from_value As Long) As String
        Return ""
    End Function
    Public Function convertBinaryToIP(ByVal from_value As String) As String
        Return ""
    End Function
    Public Function convertIPtoBinary(ByVal from_value As String, Optional ByVal if_pad_length As Short = 0) As String
        Return ""
    End Function
    Public Function getMaskLengthFromIP(ByVal mask As String) As Integer
        Return 0
    End Function
    Public Function convertMaskLengthToIP(ByVal mask As Integer) As String
        Return ""
    End Function
    Public Function calcBroadcastAddress(ByVal ip_address As String, ByVal mask As String) As String
        Return ""
    End Function
    Public Function getHostCountFromMask(ByVal mask As String) As Integer
        Return 0
    End Function
#End Region


End Class
