Imports System.IO
Imports Microsoft.Win32

<TestFixture>
Public Class GameTests
    Inherits Fixture

    ''' <summary>
    ''' Reads Data\Lang\Name.wtf beside the exe, in the layout Game builds, with Lang defaulting to
    ''' deDE as in Game. It returns Nothing when the file is absent, so a test can check that a
    ''' backup such as realmlist_Old_2 was never made.
    ''' </summary>
    Private Shared Function Realmlist(ByVal Wow As String, Optional ByVal Name As String = "realmlist", Optional ByVal Lang As String = "deDE") As String
        Dim Datei As String = Path.Combine(Path.GetDirectoryName(Wow), "Data", Lang, Name & ".wtf")
        Return If(File.Exists(Datei), File.ReadAllText(Datei), Nothing)
    End Function

    ''' <summary>
    ''' A cleared cache shows as a missing folder, not an empty one. Game fills both WDB and ADB, so
    ''' True means the launcher left that folder in place.
    ''' </summary>
    Private Shared Function Cache(ByVal Wow As String, ByVal Name As String) As Boolean
        Return Directory.Exists(Path.Combine(Path.GetDirectoryName(Wow), "Cache", Name))
    End Function

    ''' <summary>
    ''' Stores the exe path and its folder under Key, so the start finds the game without the
    ''' settings window.
    ''' </summary>
    Private Shared Sub Store(ByVal Key As String, ByVal Wow As String)
        RegWrite(Key & "\Full_Pfad", Wow)
        RegWrite(Key & "\Pfad", Path.GetDirectoryName(Wow))
    End Sub

    <Test>
    Public Sub WotLK_WritesTheRealm_ClearsTheCacheWhenAsked_AndStartsTheGame()
        Dim Wow As String = Game("WotLK")
        Store(Save_Pfad, Wow)
        RegWrite(Save_Pfad & "\Realm_Data", "logon.test.example")
        RegWrite(Save_Pfad & "\Cache", "True")
        Start()
        Assert.That(Forms.Main.Button_WoWRun.Enabled, [Is].True)

        ' Printed captures what the started Wow.exe prints: the first line of the realmlist.wtf it
        ' finds under Data, which is the line the launcher wrote there before starting it. The old
        ' content must survive as realmlist_Old_1.wtf. The exe skips that file because it searches
        ' only for the exact name realmlist.wtf.
        Assert.That(Printed(AddressOf Forms.Main.Button_WoWRun.PerformClick), [Is].EqualTo("set realmlist logon.test.example"))
        Assert.That(Realmlist(Wow, "realmlist_Old_1"), [Is].EqualTo("set realmlist old.example" & vbCrLf))
        StringAssert.StartsWith("set realmlist logon.test.example", Realmlist(Wow))
        ' With Cache "True", WDB is removed but ADB stays.
        Assert.That(Cache(Wow, "WDB"), [Is].False)
        Assert.That(Cache(Wow, "ADB"), [Is].True)

        ' WDB is made again and Cache is turned off, so the second start must leave WDB in place
        ' and say so in its balloon.
        Directory.CreateDirectory(Path.Combine(Path.GetDirectoryName(Wow), "Cache", "WDB"))
        RegWrite(Save_Pfad & "\Cache", "False")
        Start()
        Assert.That(Printed(AddressOf Forms.Main.Button_WoWRun.PerformClick), [Is].EqualTo("set realmlist logon.test.example"))
        Assert.That(Balloon(), [Is].EqualTo("Der Cache wurde nicht geleert"))
        Assert.That(Realmlist(Wow, "realmlist_Old_2"), [Is].Null)
        Assert.That(Cache(Wow, "WDB"), [Is].True)
    End Sub

    <Test>
    Public Sub Cataclysm_WritesItsOwnRealm_ClearsBothCaches_AndStartsTheGame()
        Dim Cata As String = Game("Cataclysm", "enEN")
        Store(Cata_Save_Pfad, Cata)
        Dim Wow As String = Game("WotLK")
        Store(Save_Pfad, Wow)
        ' GameVer_Index 2 selects Cataclysm, whose exe is stored under Cata_Save_Pfad. The WotLK
        ' exe is stored too, so the result shows which entry the start used.
        Settings.GameVer_Index = 2
        Start()
        Assert.That(Forms.Main.Button_WoWRun.Enabled, [Is].True)

        ' No realm was stored, yet a realm with port 3727 is written into the enEN realmlist. Both
        ' caches go even though Cache was never set.
        Assert.That(Printed(AddressOf Forms.Main.Button_WoWRun.PerformClick), [Is].EqualTo("set realmlist logon.realm-two.example:3727"))
        Assert.That(Realmlist(Cata, "realmlist_Old_1", "enEN"), [Is].EqualTo("set realmlist old.example" & vbCrLf))
        Assert.That(Cache(Cata, "WDB") Or Cache(Cata, "ADB"), [Is].False)

        ' Choosing ComboBox1's second entry changes the realm written before the next game start.
        Forms.Main.ComboBox1.SelectedIndex = 1
        Assert.That(Printed(AddressOf Forms.Main.Button_WoWRun.PerformClick), [Is].EqualTo("set realmlist logon.renbetra-wow.example"))
    End Sub

    <Test>
    Public Sub AnExeOfAnotherVersion_LeavesTheStartDisabled()
        ' This is the Cataclysm exe, with file version "4, 0, 6, 13623", stored under the WotLK
        ' key; the version check must leave the start disabled.
        Store(Save_Pfad, Game("Cataclysm"))
        Start()

        Assert.That(Forms.Main.Button_WoWRun.Enabled, [Is].False)
    End Sub

    <Test>
    Public Sub WithNoStoredPath_TheInstallersGamePathIsFound()
        Dim Wow As String = Game("WotLK")
        ' Clean deletes this HKLM tree before each test. GamePath names a Launcher.exe that does
        ' not exist, so only its folder counts; the assert below expects Wow.exe joined to that
        ' folder with "\".
        Using Key As RegistryKey = Registry.LocalMachine.CreateSubKey("SOFTWARE\Blizzard Entertainment\World of Warcraft")
            Key.SetValue("GamePath", Path.Combine(Path.GetDirectoryName(Wow), "Launcher.exe"))
        End Using
        Start()

        Assert.That(WoW_Full_Pfad, [Is].EqualTo(Path.GetDirectoryName(Wow) & "\Wow.exe"))
        Assert.That(Forms.Main.Button_WoWRun.Enabled, [Is].True)
    End Sub

    <Test>
    Public Sub AnExeDroppedOnTheSettingsList_IsKept_AndEnablesTheStart()
        Dim Wow As String = Game("WotLK")
        Start()
        Assert.That(Forms.Main.Button_WoWRun.Enabled, [Is].False)

        Forms.Main.Button_Setting.PerformClick()
        With Forms.Einstellung
            ' The drop carries the path under DataFormats.FileDrop. Raise calls ListBox1's
            ' protected OnDragDrop, so the form's handler runs as it would for a real drop.
            Dim Drop As New DataObject(DataFormats.FileDrop, {Wow})
            Raise(.ListBox1, "OnDragDrop", New DragEventArgs(Drop, 0, 0, 0, DragDropEffects.All, DragDropEffects.All))
            Assert.That(.ListBox1.Items, Has.Member(Wow))
            .Save_Button.PerformClick()
        End With

        Assert.That(Forms.Main.Button_WoWRun.Enabled, [Is].True)
        ' Save must write the dropped path to Full_Pfad.
        Assert.That(RegRead(Save_Pfad & "\Full_Pfad"), [Is].EqualTo(Wow))
    End Sub

    <Test>
    Public Sub AnExeChosenInTheFileDialog_IsKeptOnlyInTheWotLKVersion()
        Dim Cata As String = Game("Cataclysm")
        Dim Wow As String = Game("WotLK")
        Start()
        Forms.Main.Button_Setting.PerformClick()

        With Forms.Einstellung
            ' Choose sets the dialog's file name and clicks Open once a modal window shows, so it
            ' must be called before the double-click opens the dialog. The Cataclysm exe is
            ' refused and the list keeps its hint.
            Choose(Cata)
            Raise(.ListBox1, "OnDoubleClick", EventArgs.Empty)
            Assert.That(.ListBox1.Items, [Is].EqualTo({"Bitte doppelt klicken um nach der .exe zu suchen"}))

            Choose(Wow)
            Raise(.ListBox1, "OnDoubleClick", EventArgs.Empty)
            Assert.That(.ListBox1.Items, [Is].EqualTo({Wow}))
            Assert.That(Balloon(), [Is].EqualTo("Wow.exe gefunden"))
            .Save_Button.PerformClick()
        End With

        Assert.That(Forms.Main.Button_WoWRun.Enabled, [Is].True)
    End Sub

    <Test>
    Public Sub TrayMenuCacheLeeren_ClearsTheCache_AndReportsAMissingOne()
        Dim Wow As String = Game("WotLK")
        Store(Save_Pfad, Wow)
        Start()

        ' The first click removes WDB and shows no balloon. The second click finds no WDB and must
        ' report that as an error.
        Forms.Main.CacheLeerenToolStripMenuItem.PerformClick()
        Assert.That(Cache(Wow, "WDB"), [Is].False)
        Assert.That(Balloon(), [Is].Null)
        Forms.Main.CacheLeerenToolStripMenuItem.PerformClick()
        StringAssert.StartsWith("Fehler beim löschen des Cache", Balloon())
    End Sub
End Class
