Imports System.IO

<TestFixture>
Public Class ServerTests
    Inherits Fixture

    ''' <summary>
    ''' Stores the add-on folder as the launcher itself writes it, the game folder plus
    ''' "\Interface\AddOns". It returns the same folder with the platform's separators for the
    ''' test's own file checks.
    ''' </summary>
    Private Shared Function AddOns() As String
        Dim Wow As String = Game("WotLK")
        RegWrite(Save_Pfad & "\Full_Pfad", Wow)
        RegWrite(Save_Pfad & "\Addon", Path.GetDirectoryName(Wow) & "\Interface\AddOns")
        Return Path.Combine(Path.GetDirectoryName(Wow), "Interface", "AddOns")
    End Function

    ''' <summary>
    ''' All tests of the run share this folder, so files from an earlier test may still be there.
    ''' </summary>
    Private Shared Function Install() As String
        Dim Folder As String = Path.Combine(Program.Folder, "install")
        Directory.CreateDirectory(Folder)
        RegWrite(Save_Pfad & "\InstallPath", Folder)
        Return Folder
    End Function

    <Test>
    Public Sub Start_ShowsTheServersAnswer_ToTheInstallIdAndAddonCount()
        Directory.CreateDirectory(Path.Combine(AddOns(), "PallyPower"))
        ' A path ending in "\" writes the key's default value, and the start sends that value as
        ' the ID. The server answers "Willkommen " + ID + ", " + addon + " Addons installiert", so
        ' the single PallyPower folder must give 1.
        RegWrite(Save_Pfad & "\", "ID123")

        Assert.That(Start(), [Is].EqualTo("Willkommen ID123, 1 Addons installiert"))
    End Sub

    <Test>
    Public Sub ANewerVersion_ShowsTheUpdateButton_WhichStartsTheUpdaterAndClosesMain()
        ' Clean serves lVersion as Version.txt, so this start finds no newer launcher and keeps
        ' the button hidden.
        Start()
        Assert.That(Forms.Main.Update_Button.Visible, [Is].False)

        Dim Folder As String = Install()
        ' The copy overwrites because the shared install folder may already hold an Updater.exe.
        ' The copied exe prints the first line of Data\realmlist.wtf beside it, so "Updater
        ' gestartet" proves that the exe in InstallPath was launched.
        File.Copy(Stub("WotLK", "Wow.exe"), Path.Combine(Folder, "Updater.exe"), True)
        Directory.CreateDirectory(Path.Combine(Folder, "Data"))
        File.WriteAllText(Path.Combine(Folder, "Data", "realmlist.wtf"), "Updater gestartet")
        Serve("Keybinder/LauncherVB/Version.txt", "2.0.4.10")
        Start()

        With Forms.Main
            Assert.That(.Update_Button.Visible And .Update_Button.Enabled)
            Assert.That(.Update_Button.Text, [Is].EqualTo("Update verfügbar"))
            Assert.That(Printed(AddressOf .Update_Button.PerformClick), [Is].EqualTo("Updater gestartet"))
            Assert.That(.IsDisposed)
        End With
    End Sub

    <Test>
    Public Sub ANewerUpdater_IsDownloaded_InPlaceOfTheOld_AndItsVersionStored()
        Dim Folder As String = Install()
        File.WriteAllText(Path.Combine(Folder, "Updater.exe"), "alt")
        RegWrite(Save_Pfad & "\Updater_Version", "1.0.0.9")
        Serve("Keybinder/LauncherVB/UVersion.txt", "1.0.0.10")
        ' Restart and Show are used in place of Start, because Start pumps only a fifth of a
        ' second and the failed download may take up to ten seconds to show its error window.
        ' Updater.exe is not served yet, so the server answers 404.
        Restart()
        Forms.Main.Show()
        Pump(Function() Application.OpenForms.Cast(Of Form).Any(Function(Open) Open.Text.StartsWith("Fehler beim Download")))
        ' The failed download must leave the old file and the stored version untouched.
        Assert.That(File.ReadAllText(Path.Combine(Folder, "Updater.exe")), [Is].EqualTo("alt"))
        Assert.That(RegRead(Save_Pfad & "\Updater_Version"), [Is].EqualTo("1.0.0.9"))

        Serve("Keybinder/LauncherVB/Updater.exe", "neu")
        Start()
        Pump(Function() RegRead(Save_Pfad & "\Updater_Version") = "1.0.0.10")
        Assert.That(RegRead(Save_Pfad & "\Updater_Version"), [Is].EqualTo("1.0.0.10"))
        Assert.That(File.ReadAllText(Path.Combine(Folder, "Updater.exe")), [Is].EqualTo("neu"))
        ' No Updater.exe.new may be left beside the new file.
        Assert.That(File.Exists(Path.Combine(Folder, "Updater.exe.new")), [Is].False)
    End Sub

    <Test>
    Public Sub AnAddonInstall_ChecksTheMD5_ThenUnpacksTheZip()
        Dim Folder As String = AddOns()
        ' Zip writes each entry's name as its content, so the unpacked Lib.lua must read
        ' "PallyPower/Libs/Lib.lua" inside its nested Libs folder.
        Zip("Keybinder/LauncherVB/addons/PallyPower-v3.2.20.zip", "PallyPower/PallyPower.toc", "PallyPower/Libs/Lib.lua")
        Start()
        Forms.Main.Button_Addon.PerformClick()

        With Forms.Addons
            Assert.That(.Visible And Not Forms.Main.Visible)
            .TabControl1.SelectedTab = .Pala_Tab
            Dim Progress As New List(Of String)
            ' Every text the label and the window title take is kept here, including interim
            ' values that are later replaced.
            AddHandler .Label1.TextChanged, Sub() Progress.Add(.Label1.Text)
            AddHandler .TextChanged, Sub() Progress.Add(Forms.Addons.Text)
            .PallyPower_Install.PerformClick()
            ' PallyPower_MD5 does not yet match the zip, so the install fails the check, unpacks
            ' nothing, and the title returns to "Addons".
            Pump(Function() .Text = "Addons")
            StringAssert.StartsWith("Die Datei muss neu geladen werden." & vbCrLf & "Die MD5 Summe stimmte nicht überein", Balloon())
            Assert.That(Directory.Exists(Path.Combine(Folder, "PallyPower")), [Is].False)

            ' With the served zip's real hash the check passes. The second click comes while the
            ' download runs and must be refused with a balloon.
            PallyPower_MD5 = MD5FileHash(Path.Combine(Program.Served, "Keybinder/LauncherVB/addons/PallyPower-v3.2.20.zip"))
            .PallyPower_Install.PerformClick()
            .PallyPower_Install.PerformClick()
            Assert.That(Balloon(), [Is].EqualTo("Es läuft noch ein Download"))
            Pump(Function() .PallyPower_Install.Text = Button_Deinstall)
            ' At least one "x KB von y KB geladen" text and one "100 %" must have been collected.
            Assert.That(Progress, Has.Some.Match("^[0-9.,]+ KB von [0-9.,]+ KB geladen$").And.Some.EqualTo("100 %"))
            Assert.That(Balloon(), [Is].EqualTo("Installation Abgeschlossen"))
            Assert.That(File.ReadAllText(Path.Combine(Folder, "PallyPower", "Libs", "Lib.lua")), [Is].EqualTo("PallyPower/Libs/Lib.lua"))
            Assert.That(.PallyPower_Installed.Checked, [Is].True)
            ' The downloaded file must be gone after unpacking.
            Assert.That(File.Exists(DL_File), [Is].False)
            .Close()
        End With
        Assert.That(Forms.Main.Visible)
    End Sub

    <Test>
    Public Sub Deinstall_DeletesTheAddonsFolders_AndReportsOneInUse()
        Dim Folder As String = AddOns()
        ' Other must survive both removals, while Altoholic_Summary and DataStore_Mails must go
        ' with Altoholic.
        For Each Name As String In {"Altoholic", "Altoholic_Summary", "DataStore_Mails", "GearScore", "Other"}
            Directory.CreateDirectory(Path.Combine(Folder, Name))
        Next
        Dim InUse As String = Path.Combine(Folder, "Altoholic", "Altoholic.lua")
        File.WriteAllText(InUse, "")
        ' chattr +i makes the file immutable, so deleting it fails until the flag is cleared.
        ' Program.Finish clears the flag for the whole run folder in case a test stops first.
        Process.Start("chattr", "+i """ & InUse & """").WaitForExit()
        Start()
        Forms.Main.Button_Addon.PerformClick()

        With Forms.Addons
            .Altoholic_Install.PerformClick()
            StringAssert.StartsWith("Fehler beim Löschen" & vbCrLf & "Fehler: ", Balloon())
            ' A failed removal keeps the button at Button_Deinstall.
            Assert.That(.Altoholic_Install.Text, [Is].EqualTo(Button_Deinstall))

            Process.Start("chattr", "-i """ & InUse & """").WaitForExit()
            .Altoholic_Install.PerformClick()
            Assert.That(Balloon(), [Is].EqualTo("Deinstallation Abgeschlossen"))
            Assert.That(.Altoholic_Install.Text, [Is].EqualTo(Button_Install))
            Assert.That(.Altoholic_Installed.Checked, [Is].False)

            .GearScore_Install.PerformClick()
            Assert.That(Balloon(), [Is].EqualTo("Deinstallation Abgeschlossen"))
            Assert.That(.GearScore_Install.Text, [Is].EqualTo(Button_Install))
        End With
        Assert.That(Directory.GetDirectories(Folder).Select(AddressOf Path.GetFileName), [Is].EqualTo({"Other"}))
    End Sub
End Class
