Imports lorriTo
Imports DevComponents.Editors

''' <summary>
''' Checks that xl_SheetOutputSelect keeps its choices under its Name between instances, and that
''' Settings_xl_SheetOutputSelect adds, stores and reads back values per key. OptionsFormTests
''' drives the Options dialog and then checks its effects on the queue's ping settings, the SSH
''' program launched, and where a lookup result is written. Stored state is reset or deleted in
''' Finally blocks so it does not carry over into later runs.
''' </summary>
Public Class SettingsTests

    ''' <summary>
    ''' The Name is set before the BeginInit/EndInit cycle, and a second instance with the same name
    ''' sees what the first one stored, so the name acts as the settings key.
    ''' </summary>
    Private Shared Function NewSelect(name As String) As xl_SheetOutputSelect
        Dim control As New xl_SheetOutputSelect With {.Name = name}
        control.BeginInit()
        control.EndInit()
        Return control
    End Function

    ''' <summary>Stores the empty choice under the key.</summary>
    Public Shared Sub ResetOutputSelect(key As String)
        ' Calls initializeME with empty values and saves, which overwrites anything stored under
        ' the key. OptionsFormTests reuses this to reset the lookup picker.
        Dim settings As New Settings_xl_SheetOutputSelect With {.SettingsKey = key}
        settings.initializeME(Drawing.Color.Empty, Nothing, 0, False, 0, 0, False)
        settings.Save()
    End Sub

    <Fact>
    Public Sub AChosenColumnAndOffsetsSurviveANewInstance()
        Const key As String = "Xl_SheetOutputSelect_Test"
        Try
            Using first = NewSelect(key)
                Dim picker = CType(first.Controls("cbTree_Column"), xl_ColumnPickerCombo)
                ' Selecting the node at index 3 chooses column D, which reads back as text "D" and
                ' value 4.
                picker.cbTree_Column.SelectedNode = CType(picker.cbTree_Column.Nodes(3), DevComponents.AdvTree.Node)
                picker.cbTree_Column.ClosePopup()
                CType(first.Controls("chk_Offset"), CheckBox).Checked = True
                CType(first.Controls("nud_OffsetRow"), IntegerInput).Value = 2
                CType(first.Controls("nud_OffsetCol"), IntegerInput).Value = -1
                CType(first.Controls("chk_EntireRow"), CheckBox).Checked = True
            End Using
            Using second = NewSelect(key)
                Dim picker = CType(second.Controls("cbTree_Column"), xl_ColumnPickerCombo)
                Assert.Equal("D", picker.a_ColumnSelectedText)
                Assert.Equal(4, picker.a_ColumnSelectedValue)
                ' Letters are bijective base 26: 256 = 9*26 + 22 gives IV, 702 = 26*26 + 26 gives
                ' ZZ, and 703 = 26*26 + 26 + 1 gives AAA. Column 0 has no letter.
                Assert.Equal({"", "IV", "ZZ", "AAA"}, {0, 256, 702, 703}.Select(AddressOf xl_ColumnPickerCombo.ColumnNumberToLetter_xl))
                Assert.True(CType(second.Controls("chk_Offset"), CheckBox).Checked)
                Assert.Equal(2, CType(second.Controls("nud_OffsetRow"), IntegerInput).Value)
                Assert.Equal(-1, CType(second.Controls("nud_OffsetCol"), IntegerInput).Value)
                Assert.True(CType(second.Controls("chk_EntireRow"), CheckBox).Checked)
            End Using
        Finally
            ResetOutputSelect(key)
        End Try
    End Sub

    <Fact>
    Public Sub AddGetMySettingAddsASettingPerKeyAndReadsAStoredOneWhenAsked()
        ' Fresh random keys ensure nothing is stored under either key when the test starts.
        Dim stored = "AddGet_" & Guid.NewGuid().ToString("N"), other = "AddGet_" & Guid.NewGuid().ToString("N")
        Try
            Dim value As Object = 42
            Dim first As New Settings_xl_SheetOutputSelect With {.SettingsKey = stored}
            first.AddGetMySetting("extra", value)
            first.Save()
            Dim readBack As Object = 7
            ' With both flags True, the stored 42 is read back and replaces the 7 passed by
            ' reference.
            Call New Settings_xl_SheetOutputSelect With {.SettingsKey = stored}.AddGetMySetting("extra", readBack, True, True)
            Assert.Equal(42, CInt(readBack))
            Dim notStored As Object = 7
            ' Nothing was ever saved under the other key, so the caller's 7 is left unchanged.
            Call New Settings_xl_SheetOutputSelect With {.SettingsKey = other}.AddGetMySetting("extra", notStored, True, True)
            Assert.Equal(7, CInt(notStored))
            Dim notAdded As Object = 7
            Dim without As New Settings_xl_SheetOutputSelect With {.SettingsKey = stored}
            ' With False, no property is added, so looking up "missing" gives Nothing.
            without.AddGetMySetting("missing", notAdded, False)
            Assert.Null(without.Properties("missing"))
        Finally
            ' The stored values sit under the class's full name plus the key, so deleting that
            ' section removes them.
            DeleteSetting("cpm_garnolor", "lorriTo.Settings_xl_SheetOutputSelect." & stored)
        End Try
    End Sub

End Class

''' <summary>
''' Each test opens Options through WithOptions, which registers the form callback before the click
''' so the callback changes the form and it then closes. The test then checks the queue or sheet.
''' </summary>
Public Class OptionsFormTests

    ''' <summary>Clicks Options; the form is changed by change and then closed.</summary>
    Private Shared Sub WithOptions(host As Host, change As Action(Of frm_SettingsBoxes))
        Host.CloseNextDialog(Of frm_SettingsBoxes)(change)
        host.Click("Options")
    End Sub

    <Fact>
    Public Sub ChangingTheNumberOfPingsInTheFormChangesTheNextPing()
        Using host As New Host("localhost")
            ' A 10 ms wait appears in the form in seconds, as 0.01.
            host.Addin.TheQueue.ping_behavior_RepeatTimeWait = 10
            WithOptions(host, Sub(form)
                                  Assert.Equal(0.01, form.nud_Ping_Interval.Value)
                                  form.nud_Ping_NumberOfPings.Value = 2
                                  ' Choosing all-ones data with 8 bytes makes the ping buffer
                                  ' eight bytes of 255.
                                  form.rb_pDataOnes.Checked = True
                                  form.nud_Ping_NumberOfBytes.Value = 8
                              End Sub)
            Assert.Equal(New Byte() {255, 255, 255, 255, 255, 255, 255, 255}, host.Addin.TheQueue.ping_behavior_Buffer)
            host.Click("Ping")
            Assert.True(Host.WaitFor(Function() host.Text("B1").Contains("sent")))
            Assert.Contains("sent 2, received 2", host.Text("B1"))
        End Using
    End Sub

    <Fact>
    Public Sub TheDefaultsButtonRestoresTheDeclaredDefaults()
        Using host As New Host()
            Dim queue = host.Addin.TheQueue
            ' Non-default values are set first so the Defaults button has something to restore.
            queue.ping_behavior_RepeatCount = 9
            queue.ping_behavior_OptionTTL = 30
            queue.ping_GiveUpOnTimeouts_checked = False
            WithOptions(host, Sub(form)
                                  form.chk_pOptionsDoNotFragment.Checked = True
                                  form.btn_SettingsOptions_OpSettings_Ping_DEFAULTS.PerformClick()
                                  Assert.Equal(5, form.nud_Ping_NumberOfPings.Value)
                                  Assert.True(form.rb_pDataDefault.Checked)
                              End Sub)
            ' After Defaults, the values are 5 pings, a 1000 ms wait, a 1000 ms timeout, TTL 128
            ' and a give-up value of 3, with do-not-fragment cleared even though the form had just
            ' ticked it.
            Assert.Equal({5, 1000, 1000, 128, 3}, {queue.ping_behavior_RepeatCount, queue.ping_behavior_RepeatTimeWait,
                         queue.ping_behavior_PacketTimeOut, queue.ping_behavior_OptionTTL, queue.ping_GiveUpOnTimeouts_Value})
            Assert.False(queue.ping_behavior_OptionDontFragment)
            Assert.True(queue.ping_GiveUpOnTimeouts_checked)
            ' The default data choice leaves no custom buffer.
            Assert.Null(queue.ping_behavior_Buffer)
        End Using
    End Sub

    <Fact>
    Public Sub TheProgramChosenForSshIsTheOneAConnectStarts()
        Dim folder = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
        Dim script = IO.Path.Combine(folder, "myssh")
        IO.File.WriteAllText(script, "#!/bin/sh" & vbLf & "echo ""$@"" > """ & folder & "/out""" & vbLf)
        ' The script must be executable before it can be started.
        Diagnostics.Process.Start("chmod", "+x " & script).WaitForExit()
        Try
            Using host As New Host("server2.example")
                WithOptions(host, Sub(form)
                                      form.cbo_SettingsOptions_SSH_Settings_Program.Text = script
                                      form.chk_LaunchSettings_SSH_program.Checked = True
                                  End Sub)
                host.Click("SSH")
                ' The file can exist before the script has written to it, so the test waits for
                ' non-empty content as well.
                Assert.True(Host.WaitFor(Function() IO.File.Exists(IO.Path.Combine(folder, "out"))))
                Assert.True(Host.WaitFor(Function() IO.File.ReadAllText(IO.Path.Combine(folder, "out")).Trim() <> ""))
                ' The chosen program is started with -ssh followed by the host from A1.
                Assert.Equal("-ssh server2.example", IO.File.ReadAllText(IO.Path.Combine(folder, "out")).Trim())
            End Using
        Finally
            ' Deleting the queue's settings section keeps the chosen SSH program out of later
            ' runs.
            DeleteSetting(CommandQueue.C_SETTINGS_APP, CommandQueue.C_SETTINGS_SECTION)
            IO.Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub TheLookupResultGoesWhereTheLookupOutputSelectSays()
        Using host As New Host("localhost")
            Try
                WithOptions(host, Sub(form)
                                      Dim picker = CType(form.Xl_SheetOutputSelect_Lookup_EitherResultInCell.Controls("cbTree_Column"), xl_ColumnPickerCombo)
                                      ' This selects column D with a row offset of 1 and a column
                                      ' offset of 0, so the lookup for A1 lands in D2 and B1 stays
                                      ' empty.
                                      picker.cbTree_Column.SelectedNode = CType(picker.cbTree_Column.Nodes(3), DevComponents.AdvTree.Node)
                                      picker.cbTree_Column.ClosePopup()
                                      CType(form.Xl_SheetOutputSelect_Lookup_EitherResultInCell.Controls("chk_Offset"), CheckBox).Checked = True
                                      CType(form.Xl_SheetOutputSelect_Lookup_EitherResultInCell.Controls("nud_OffsetRow"), DevComponents.Editors.IntegerInput).Value = 1
                                      CType(form.Xl_SheetOutputSelect_Lookup_EitherResultInCell.Controls("nud_OffsetCol"), DevComponents.Editors.IntegerInput).Value = 0
                                  End Sub)
                host.Click("NsLookup")
                Assert.True(Host.WaitFor(Function() host.Text("D2") <> ""))
                Assert.Contains("127.0.0.1", host.Text("D2"))
                Assert.Equal("", host.Text("B1"))
            Finally
                SettingsTests.ResetOutputSelect("Xl_SheetOutputSelect_Lookup_EitherResultInCell")
            End Try
        End Using
    End Sub

End Class
