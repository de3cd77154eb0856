Imports System.IO

<TestFixture>
Public Class SettingsTests
    Inherits Fixture

    <Test>
    Public Sub Save_StoresTheChoices_AndTheNextStartReadsThemBack()
        Dim Wow As String = Game("WotLK")
        Dim Pfad As String = Path.GetDirectoryName(Wow)
        RegWrite(Save_Pfad & "\Full_Pfad", Wow)
        ' The lists are filled in place before the start. Restart saves and reloads the settings,
        ' and the SettingsSaving handler assigns each StringCollection to itself so Mono writes
        ' these entries.
        Settings.Realmlist.AddRange({"logon.one.example", "logon.two.example"})
        Settings.TS3_Server_List.AddRange({"ts.one.example:9987", "ts.two.example:9987"})
        Start()

        Forms.Main.Button_Setting.PerformClick()
        With Forms.Einstellung
            Assert.That(.Visible And Not Forms.Main.Visible)
            ' No Cache value is stored, so the box starts unchecked.
            Assert.That(.CheckBox_Cache.Checked, [Is].False)
            .Realm_Combo.SelectedIndex = 1
            .TS3_Combo.SelectedIndex = 0
            .CheckBox_Cache.Checked = True
            .Save_Button.PerformClick()
        End With
        Assert.That(Forms.Main.Visible)
        Assert.That(Auto_Cache, [Is].EqualTo("True"))

        Dim Stored As String() = {"Full_Pfad", "EXE", "Pfad", "Addon", "Realm_Data", "TS3_Data", "Cache"}.Select(Function(Name) RegRead(Save_Pfad & "\" & Name)).ToArray()
        ' Addon is the game folder plus "\Interface\AddOns". Realm_Data and TS3_Data must be the
        ' entries at the chosen indexes, 1 and 0.
        Assert.That(Stored, [Is].EqualTo({Wow, "Wow.exe", Pfad, Pfad & "\Interface\AddOns", "logon.two.example", "ts.one.example:9987", "True"}))
        Assert.That({Settings.Combo_Index, Settings.Ts3_Index}, [Is].EqualTo({1, 0}))

        ' Start reruns Module1's type initializer, so the module's values are read from the
        ' registry again and must equal what Save wrote.
        Start()
        Assert.That({WoW_Full_Pfad, WoW_Exe, WoW_Pfad, WoW_Addon_Pfad, Realm_Data, TS3_Data, Auto_Cache}, [Is].EqualTo(Stored))
        Assert.That(Forms.Main.TS3_Combo2.Text, [Is].EqualTo("ts.one.example:9987"))
        Forms.Main.Button_Setting.PerformClick()
        With Forms.Einstellung
            Assert.That(.CheckBox_Cache.Checked, [Is].True)
            Assert.That(.Realm_Combo.Text, [Is].EqualTo("logon.two.example"))
            Assert.That(.ListBox1.Items, [Is].EqualTo({Wow}))
        End With
    End Sub

    <Test>
    Public Sub RealmAdd_TakesANewAddress_AndRefusesTheHintARepeatAndBlanks()
        Start()
        ' The hint must show again on the second opening, after the first window was closed.
        For Each Opening As Integer In {1, 2}
            Forms.Main.Button_Setting.PerformClick()
            With Forms.Einstellung
                Assert.That(.TextBox2.Text, [Is].EqualTo(Msg_Text), "opening " & Opening)
                ' Raise calls the protected focus methods: getting focus clears the hint, and
                ' leaving an empty box restores Msg_Text.
                Raise(.TextBox2, "OnGotFocus", EventArgs.Empty)
                Assert.That(.TextBox2.Text, [Is].Empty)
                Raise(.TextBox2, "OnLostFocus", EventArgs.Empty)
                Assert.That(.TextBox2.Text, [Is].EqualTo(Msg_Text))
                .Close()
            End With
        Next

        Forms.Main.Button_Setting.PerformClick()
        With Forms.Einstellung
            ' The hint text itself is refused, with no balloon.
            .Realm_Add.PerformClick()
            Assert.That(Balloon(), [Is].Null)
            .TextBox2.Text = "logon.new.example"
            .Realm_Add.PerformClick()
            Assert.That(Balloon(), [Is].EqualTo("Der Server wurde gespeichert"))
            Assert.That(.Realm_Combo.Items.Cast(Of String), [Is].EqualTo({"logon.new.example"}))
            Assert.That(Settings.Realmlist, Has.Member("logon.new.example"))
            ' The new realm must already be in user.config right after the click, not only after
            ' exit.
            StringAssert.Contains("<string>logon.new.example</string>", File.ReadAllText(UserConfig()))
            .Realm_Add.PerformClick()
            Assert.That(Balloon(), [Is].EqualTo("Der Server ist schon gespeichert"))
            ' A whitespace-only entry counts as blank, and the list stays at one entry.
            .TextBox2.Text = "   "
            .Realm_Add.PerformClick()
            StringAssert.StartsWith("Keine Realm eingetragen", Balloon())
            Assert.That(.Realm_Combo.Items.Count, [Is].EqualTo(1))
        End With
    End Sub

    <Test>
    Public Sub InCataclysm_AnAddedRealm_IsSaved_AndTheGameStartsWithIt()
        Dim Cata As String = Game("Cataclysm")
        RegWrite(Cata_Save_Pfad & "\Full_Pfad", Cata)
        ' Index 2 selects Cataclysm, whose exe is stored only under Cata_Save_Pfad.
        Settings.GameVer_Index = 2
        Start()

        Forms.Main.Button_Setting.PerformClick()
        With Forms.Einstellung
            .TextBox2.Text = "logon.cata.example"
            .Realm_Add.PerformClick()
            Assert.That(Balloon(), [Is].EqualTo("Der Server wurde gespeichert"))
            .Realm_Combo.SelectedIndex = 0
            .Save_Button.PerformClick()
        End With
        Assert.That(Printed(AddressOf Forms.Main.Button_WoWRun.PerformClick), [Is].EqualTo("set realmlist logon.cata.example"))
        ' The WotLK key's Realm_Data still reads Reg_Error, as for a value never written, so the
        ' realm was kept for Cataclysm only.
        Assert.That(RegRead(Save_Pfad & "\Realm_Data"), [Is].EqualTo(Reg_Error))

        Start()
        Forms.Main.Button_Setting.PerformClick()
        Assert.That(Forms.Einstellung.Realm_Combo.Text, [Is].EqualTo("logon.cata.example"))
    End Sub

    <Test>
    Public Sub Ts3Add_TakesANewServer_AndRefusesARepeatAndBlanks()
        Start()
        Forms.Main.Button_Setting.PerformClick()
        With Forms.Einstellung
            .TextBox2.Text = "ts.new.example:9987"
            .TS3_Add.PerformClick()
            Assert.That(Balloon(), [Is].EqualTo("Der Server wurde gespeichert"))
            Assert.That(.TS3_Combo.Items.Cast(Of String), [Is].EqualTo({"ts.new.example:9987"}))
            Assert.That(Settings.TS3_Server_List, Has.Member("ts.new.example:9987"))
            StringAssert.Contains("<string>ts.new.example:9987</string>", File.ReadAllText(UserConfig()))
            .TS3_Add.PerformClick()
            Assert.That(Balloon(), [Is].EqualTo("Der Server ist schon gespeichert"))
            .TextBox2.Text = ""
            .TS3_Add.PerformClick()
            StringAssert.StartsWith("Keine Server eingetragen", Balloon())
        End With
    End Sub

    <Test>
    Public Sub ClosingBoxOfTheSettings_ChecksTheGameAgain_AndShowsMain()
        Dim Wow As String = Game("WotLK")
        Dim Realmlist As String = Path.Combine(Path.GetDirectoryName(Wow), "Data", "deDE", "realmlist.wtf")
        ' Without its realmlist the game cannot be started, so the start must leave Run disabled.
        File.Move(Realmlist, Realmlist & ".away")
        RegWrite(Save_Pfad & "\Full_Pfad", Wow)
        RegWrite(Save_Pfad & "\Pfad", Path.GetDirectoryName(Wow))
        Start()
        Assert.That(Forms.Main.Button_WoWRun.Enabled, [Is].False)

        Forms.Main.Button_Setting.PerformClick()
        ' The realmlist returns while the settings window is open, so closing the window must
        ' check the game again and show Main.
        File.Move(Realmlist & ".away", Realmlist)
        Forms.Einstellung.Close()

        Assert.That(Forms.Main.Visible)
        Assert.That(Forms.Main.Button_WoWRun.Enabled, [Is].True)
    End Sub

    <Test>
    Public Sub Ts3Start_HandsTheServerToTeamspeak_AndStoresTheChoice()
        ' The second entry has no ":port" part.
        Settings.TS3_Server_List.AddRange({"ts.one.example:9987", "ts.two.example"})
        Start()

        With Forms.Main
            .TS3_Combo2.SelectedIndex = 0
            .TS3_Run.PerformClick()
            ' Teamspeak is not found, so its start fails with this message; the chosen index is
            ' stored regardless.
            Assert.That(Balloon(), [Is].EqualTo("Fehler beim Starten von Teamspeak" & vbNewLine & "Fehler: Cannot find the specified file"))
            Assert.That(Settings.Ts3_Index, [Is].EqualTo(0))

            .TS3_Combo2.SelectedIndex = 1
            .TS3_Run.PerformClick()
            ' For the entry without a port, the start fails with an index error instead.
            StringAssert.Contains("Index was outside the bounds of the array", Balloon())
            Assert.That(Settings.Ts3_Index, [Is].EqualTo(1))
        End With
        ' The next start must select the stored second entry again.
        Start()
        Assert.That(Forms.Main.TS3_Combo2.Text, [Is].EqualTo("ts.two.example"))
    End Sub
End Class
