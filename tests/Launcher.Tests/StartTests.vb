Imports System.IO
Imports System.Net

<TestFixture>
Public Class StartTests
    Inherits Fixture

    <Test>
    Public Sub Start_WithNoServer_ShowsTheStoredVersionAndTheConnectionError()
        ' Routes default-proxy requests to port 1 on loopback, where nothing is expected to
        ' listen, so the connection fails and the error path runs without any real server.
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:1")
        ' The form is expected to restore this stored index, and the assertion below ties index 2
        ' to the "Cataclysm" entry and its addon button.
        Settings.GameVer_Index = 2

        Dim Shown As Object() = Nothing
        Run(Sub()
                With Forms.Main
                    ' The state is captured into an array inside the callback and compared
                    ' afterwards, so the assertion runs outside Run; closing the form lets Run
                    ' return.
                    Shown = {.Visible, Balloon().StartsWith("Fehler beim Verbindungsaufbau"), .ComboBox1.Text, .Button_CATA_Addons.Visible, .Button_Addon.Visible, .Button_TBC_Addons.Visible, .Button_WoWRun.Enabled, .Update_Button.Visible}
                    .Close()
                End With
            End Sub)

        Assert.That(Shown, [Is].EqualTo({True, True, "Cataclysm", True, False, False, False, False}))
    End Sub

    <Test>
    Public Sub Beenden_EndsTheRun_AndDisposesTheTrayIcon()
        Dim Disposed As Boolean = False
        Run(Sub()
                ' Only the tray icon's Disposed event sets the flag, so it stays False unless
                ' quitting from the menu disposes the icon.
                AddHandler Forms.Main.NotifyIcon1.Disposed, Sub() Disposed = True
                Forms.Main.BeendenToolStripMenuItem.PerformClick()
            End Sub)

        Assert.That(Disposed, [Is].True)
    End Sub

    <Test>
    Public Sub ChoosingAVersion_ShowsItsAddonButton_StoresIt_AndChecksItsGame()
        Dim Cata As String = Game("Cataclysm")
        ' Only the Cataclysm path is registered, which is why the run button is expected enabled
        ' for index 2 and disabled for index 0.
        RegWrite(Cata_Save_Pfad & "\Full_Pfad", Cata)
        RegWrite(Cata_Save_Pfad & "\Pfad", Path.GetDirectoryName(Cata))
        Start()

        With Forms.Main
            .ComboBox1.SelectedIndex = 2
            Assert.That(.Button_CATA_Addons.Visible And Not .Button_Addon.Visible And Not .Button_TBC_Addons.Visible)
            Assert.That(Settings.GameVer_Index, [Is].EqualTo(2))
            Assert.That(.Button_WoWRun.Enabled, [Is].True)
            .Button_CATA_Addons.PerformClick()
            Assert.That(Balloon(), [Is].EqualTo("noch keine Addons Vorhanden"))

            .ComboBox1.SelectedIndex = 0
            Assert.That(.Button_TBC_Addons.Visible And Not .Button_Addon.Visible And Not .Button_CATA_Addons.Visible)
            Assert.That(Settings.GameVer_Index, [Is].EqualTo(0))
            Assert.That(.Button_WoWRun.Enabled, [Is].False)
            .Button_TBC_Addons.PerformClick()
            Assert.That(Balloon(), [Is].EqualTo("noch keine Addons Vorhanden"))
        End With
    End Sub

    <Test>
    Public Sub ClickOnAnErrorBalloon_CopiesItsText_AndOnAnInfoBalloonNothing()
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:1")
        Dim Shown As String = Start()

        ' The first click hits the error balloon left by Start, so its text should reach the
        ' clipboard and an info balloon should follow.
        Forms.Main.NotifyIcon1_BalloonTipClicked(Nothing, EventArgs.Empty)
        Assert.That(Clipboard.GetText(), [Is].EqualTo(Shown))
        StringAssert.StartsWith("Der Fehler wurde in die Zwischenablage Kopiert", Balloon())

        ' The second click hits that info balloon, which should leave the clipboard unchanged and
        ' show no further balloon.
        Forms.Main.NotifyIcon1_BalloonTipClicked(Nothing, EventArgs.Empty)
        Assert.That(Clipboard.GetText(), [Is].EqualTo(Shown))
        Assert.That(Balloon(), [Is].Null)
    End Sub

    <Test>
    Public Sub MD5_OfAStringAndOfAFile_GiveTheKnownDigest()
        Dim Datei As String = Path.Combine(Program.Folder, "abc.txt")
        File.WriteAllText(Datei, "abc")

        ' The string hash and the file hash must both equal the standard MD5 digest of "abc",
        ' written as uppercase hex with no separators.
        Assert.That(MD5StringHash("abc"), [Is].EqualTo("900150983CD24FB0D6963F7D28E17F72"))
        Assert.That(MD5FileHash(Datei), [Is].EqualTo("900150983CD24FB0D6963F7D28E17F72"))
    End Sub
End Class
