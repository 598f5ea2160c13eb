' Keeps a sheet-output choice (a color, a column's text and number, an offset flag with row and
' column offsets, and an entire-row flag) as user-scoped settings, and can add further named
' settings at runtime. The attached SettingsKeyProvider loads and saves every value through
' GetSetting and SaveSetting, in a section built from the group name and SettingsKey. Set
' SettingsKey before values are read or saved, because the section is taken from the context on
' each provider call. Values change in memory through the property setters, initializeME or
' AddGetMySetting, and reach storage only when the provider's SetPropertyValues runs.
Option Explicit On

Imports System.Configuration

<Global.System.ComponentModel.LicenseProvider(GetType(Global.Licensing.ActivationLicenseProvider))> _
<Global.System.Configuration.SettingsProvider(GetType(SettingsKeyProvider))> _
Public Class Settings_xl_SheetOutputSelect
    Inherits Global.System.Configuration.ApplicationSettingsBase

    ''' <summary>
    ''' Backing value for this class's own SettingsKey; it starts empty, so until a key is set the
    ''' provider's section is the group name followed by a bare ".".
    ''' </summary>
    Dim settingsKeyValue As String = ""

    Public Sub New()
    End Sub

    Public Sub New(ByVal flag As Boolean)

    End Sub

    ''' <summary>
    ''' Each argument is converted with CType, so a value of the wrong type throws an
    ''' InvalidCastException. Nothing becomes the type's default, for example 0 for the offsets.
    ''' </summary>
    Sub initializeME(ByVal cp As Object, ByVal csT As Object, ByVal csV As Object, ByVal ops As Object, ByVal rowV As Object, ByVal colV As Object, ByVal fall As Object)

        ''Don't place any calculations in this sub unless they are all just driven by the startup of excel or setting save/retrieve
        _ColorPicked = CType(cp, Global.System.Drawing.Color)
        _ColumnSelectedText = CType(csT, String)
        _ColumnSelectedValue = CType(csV, Integer)
        _OffsetChecked = CType(ops, Boolean)
        _OffsetRowValue = CType(rowV, Integer)
        _OffsetColValue = CType(colV, Integer)
        _EntireRowChecked = CType(fall, Boolean)
    End Sub

    Public Property SettingsKey() As String
        Get
            Return settingsKeyValue

        End Get
        Set(ByVal value As String)
            settingsKeyValue = value
            ' The key is also written into Context, which is where SettingsKeyProvider.Section
            ' reads it.
            MyBase.SettingsKey = value
            Me.Context("SettingsKey") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute()> _
    Public Property _ColorPicked() As Global.System.Drawing.Color
        Get
            ' The indexer name must match the property name, because the base class registers each
            ' attributed property under its own name.
            Return CType(Me("_ColorPicked"), Global.System.Drawing.Color)
        End Get
        Set(ByVal value As Global.System.Drawing.Color)
            Me("_ColorPicked") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute()> _
    Public Property _ColumnSelectedText() As String
        Get
            Return CType(Me("_ColumnSelectedText"), String)
        End Get
        Set(ByVal value As String)
            Me("_ColumnSelectedText") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute()> _
    Public Property _ColumnSelectedValue() As Integer
        Get
            Return CType(Me("_ColumnSelectedValue"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("_ColumnSelectedValue") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute()> _
    Public Property _OffsetChecked() As Boolean
        Get
            Return CType(Me("_OffsetChecked"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("_OffsetChecked") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute()> _
    Public Property _EntireRowChecked() As Boolean
        Get
            Return CType(Me("_EntireRowChecked"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("_EntireRowChecked") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute()> _
    Public Property _OffsetRowValue() As Integer
        Get
            Return CType(Me("_OffsetRowValue"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("_OffsetRowValue") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute()> _
    Public Property _OffsetColValue() As Integer
        Get
            Return CType(Me("_OffsetColValue"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("_OffsetColValue") = value
        End Set
    End Property

    Public Sub InetTheSettings(ByVal settingSearchableID As String, ByRef settingVariable As Object, Optional ByVal AddIfNotThere As Boolean = True, Optional ByVal ExistingIsGood As Boolean = False)

        ' Passes all arguments straight through AddMySetting to AddGetMySetting, so the three
        ' entry points behave the same.
        Me.AddMySetting(settingSearchableID, settingVariable, AddIfNotThere, ExistingIsGood)

    End Sub

    Public Sub AddMySetting(ByVal settingNAME As String, ByRef settingVariable As Object, Optional ByVal AddIfNotThere As Boolean = True, Optional ByVal ExistingIsGood As Boolean = False)


        Me.AddGetMySetting(settingNAME, settingVariable, AddIfNotThere, ExistingIsGood)

    End Sub

    Public Sub AddGetMySetting(ByVal settingNAME As String, ByRef settingVariable As Object, Optional ByVal AddIfNotThere As Boolean = True, Optional ByVal ExistingIsGood As Boolean = False)

        ' A setting that is not there is added, user scoped and stored like the others, when asked.
        If Me.Properties(settingNAME) Is Nothing Then
            If Not AddIfNotThere Then Exit Sub
            ' Copying the _ColumnSelectedText definition gives the new setting the same user scope
            ' and the same provider, so it is stored beside the others. Its type is taken from the
            ' variable's runtime type, or String when the variable is Nothing.
            Dim setting As New SettingsProperty(Me.Properties("_ColumnSelectedText")) With {.Name = settingNAME, .DefaultValue = Nothing,
                .PropertyType = If(settingVariable Is Nothing, GetType(String), settingVariable.GetType())}
            Me.Properties.Add(setting)
        End If

        ' An existing stored value is read into the variable when it is good; otherwise the
        ' variable's value is stored.
        Dim existing As Object = Me(settingNAME)
        ' UsingDefaultValue stays True when the provider found nothing stored. For example, with
        ' ExistingIsGood True and a stored value "7", the variable receives that value. With
        ' nothing stored, or with ExistingIsGood False, the variable's value is written into the
        ' settings instead.
        If ExistingIsGood AndAlso Not Me.PropertyValues(settingNAME).UsingDefaultValue Then
            settingVariable = existing
        Else
            Me(settingNAME) = settingVariable
        End If

    End Sub

End Class

''' <summary>
''' Stores each settings group's values under its SettingsKey, per user, with SaveSetting (app
''' cpm_garnolor, section "group.key"), so instances with different keys keep their own values.
''' </summary>
Public Class SettingsKeyProvider
    Inherits SettingsProvider

    ''' <summary>
    ''' This name is the first argument to every GetSetting and SaveSetting call, so all groups and
    ''' keys share one application entry.
    ''' </summary>
    Public Overrides Property ApplicationName As String = "cpm_garnolor"

    Public Overrides Sub Initialize(ByVal name As String, ByVal config As Specialized.NameValueCollection)
        ' Supplies a name when none is given, since the base provider needs one.
        MyBase.Initialize(If(name, "SettingsKeyProvider"), config)
    End Sub

    Private Shared Function Section(ByVal context As SettingsContext) As String
        ' With a SettingsKey of "Sheet1", the section is the group name followed by ".Sheet1", so
        ' each key reads and writes its own section.
        Return CStr(context("GroupName")) & "." & CStr(context("SettingsKey"))
    End Function

    Public Overrides Function GetPropertyValues(ByVal context As SettingsContext, ByVal collection As SettingsPropertyCollection) As SettingsPropertyValueCollection
        Dim values As New SettingsPropertyValueCollection
        For Each setting As SettingsProperty In collection
            Dim value As New SettingsPropertyValue(setting)
            ' When nothing is stored, SerializedValue is left unset and the property's default
            ' applies. UsingDefaultValue then stays True, which AddGetMySetting relies on.
            Dim stored As String = GetSetting(ApplicationName, Section(context), setting.Name, Nothing)
            If stored IsNot Nothing Then value.SerializedValue = stored
            ' Marked clean so that a freshly loaded value does not count as a change.
            value.IsDirty = False
            values.Add(value)
        Next
        Return values
    End Function

    Public Overrides Sub SetPropertyValues(ByVal context As SettingsContext, ByVal collection As SettingsPropertyValueCollection)
        For Each value As SettingsPropertyValue In collection
            ' Writes every value it receives, dirty or not. A value whose serialized form is
            ' Nothing is saved as an empty string.
            SaveSetting(ApplicationName, Section(context), value.Name, If(CStr(value.SerializedValue), ""))
        Next
    End Sub

End Class
