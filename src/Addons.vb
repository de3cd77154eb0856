Imports System.IO, System.IO.Directory 'Damit wir mit Ordner und Dateien arbeiten können müssen wir System.IO Importieren
Imports System.Net
Imports System.ComponentModel
Public Class Addons
    Private WithEvents myWebClient As New WebClient
    Dim sPath As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal) 'Hiervon holt er sich den Persönlichen Ordner

    ''' <summary>
    ''' Brings the start window back however this window is closed.
    ''' </summary>
    Private Sub Addons_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Main.Show() 'Zeigt das Startfenster wieder an

    End Sub

    ''' <summary>
    ''' Check_Folder must run before any click. Every install handler picks its branch by comparing
    ''' the button text with Button_Install or Button_Deinstall. The designer text ("Installieren",
    ''' or "Button1" for Titan, Chatter and AtlasLoot) is not assumed to equal either value.
    ''' </summary>
    Private Sub Addons_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Check_Folder()

        ' The tooltips sit on the name labels, not on the buttons. The designer sets a 100 ms show
        ' delay and a 50 s stay time.
        ToolTip1.SetToolTip(PallyPower_Text, "PallyPower stellt eine Buffleiste für Paladine da, so das dass Buffen schneller voran geht")
        ToolTip1.SetToolTip(Altoholic_Label, "Altoholic verwaltet alle Eure Charaktere in einem übersichtlichen Fenster. Ihr erhaltet Infos über sämtliche Ausrüstung, Gildenbanken, Talente, Rezepte, Erholungsbonus, laufende Auktionen, Post und vieles mehr. Mit einer praktischen Suchfunktion lassen sich auch alle Items schnell finden.")
        ToolTip1.SetToolTip(Auctioneer_Label, "Ein Addon was euch ermöglicht Preise aus dem AH zu sammeln um so den Durchschnittspreis zu haben")
        ToolTip1.SetToolTip(MobMap_Label, "MobMap ist eine Mobile Datenbank die das fragen bei google minimiert")
        ToolTip1.SetToolTip(ACP_Label, "Addon Control Panel erlaut es, wärend des Spiels die Addons ein bzw aus zu schalten")
        ToolTip1.SetToolTip(AckisRecipeList_Label, "Dieses Addon erlaubt euch zu schauen, ob ihr auch alle Rezepte für euren Beruf habt")
        ToolTip1.SetToolTip(DBM_Label, "Deadly Boss Mode, dieses zeigt euch Spells von Bossen an bevor sie passieren, so das ihr immer richtig reagieren könnt")
        ToolTip1.SetToolTip(Silver_Dragon_Label, "Dieses Addon zeigt euch Rar NPC's in eurer nähe")
        ToolTip1.SetToolTip(HealBot_Label, "Dieses Addon stellt euch ein Heal Frame zur verfügung")
        ToolTip1.SetToolTip(GearScore_Label, "Hier könnt ihr euren und den von anderen Spielern sogenannten ""GearScore"" sehen, dieser setzt sich aus Itemwerten zusammen")
        ToolTip1.SetToolTip(RaidRoll_Label, "Dieses Addon hilft euch als Plündenmeister den Loot mit den /rnd zu überblicken und zu verteilen")

        ToolTip1.SetToolTip(Grid_Label, "Grid ist ein Addon was euch über die Gruppe Informiert")
        ToolTip1.SetToolTip(Omen_Label, "Omen stellt ein ""Aggro""-Meter bereit, was dem Tank die Aktuelle Aggro des NPC's zeigt")
        ToolTip1.SetToolTip(WIM_Label, "WIM(WoW instant Messenger) Stellt ein Messenger für den Chat zur verfügung")
        ToolTip1.SetToolTip(Minimap_Label, "Minimap stellt euch ein Frame für die minimap Buttons zur verfügung")
        ToolTip1.SetToolTip(Postal_Label, "Postal ist ein Hilfreiches Addon für den WoW Post Verkehr. Es hat ein Adressbuch wie eine Öffnen Funktion für die Anhänge")
        ToolTip1.SetToolTip(Titan_Label, "Titan Panel stellt euch eine ""Schnellstart-Leiste"" für WoW zur verfügung. So habt ihr alle wichtigen Infos am oberen Bildrand")
        ToolTip1.SetToolTip(Chatter_Label, "Chatter ist ein Chat Addon was sogar ermöglicht Logs zu saven")
        ToolTip1.SetToolTip(AtlasLoot_Label, "Atlas Loot liefert euch informationen zum Loot")

        ToolTip1.SetToolTip(Bartender_Label, "Bartender ist ein Addon was erlaubt seine Leisten Individuell anzupassen")
        ToolTip1.SetToolTip(ClassTimer_Label, "Class Timer zeigt euch eure Hots und Dots an")
        ToolTip1.SetToolTip(VIPTeleport_Label, "Das Addon für alle VIP's Teleportpunkte auf der Map")
        ToolTip1.SetToolTip(Recount_Label, "Recount zeigt euch wieviel schaden oder wieviel Heal ihr macht")
        ToolTip1.SetToolTip(Bagnon_Label, "Bagnon zeigt euch die Tasche als eine an")
        ToolTip1.SetToolTip(Quartz_Label, "Quartz ist ein Castingbar Addon was euch die dauer der Spells anzeigt")
    End Sub

#Region "Paladin"
#Region "PallyPower"
    Private Sub PallyPower_Install_Click(sender As Object, e As EventArgs) Handles PallyPower_Install.Click
        ' Every handler below follows this pattern. Button_Install downloads to DL_File and
        ' remembers the expected checksum; the work continues in DownloadFileCompleted.
        ' Button_Deinstall deletes the add-on folders and calls Check_Folder to flip the button.
        If PallyPower_Install.Text = Button_Install Then 'Wenn der Button "Installieren" ist dann ist ein Download fällig
            If Download_Running() Then Exit Sub
            Me.Text = "Download wird gestartet..." 'Ändert die Form beschriftung(WICHTIG ist am ende das sie wider Addons heißt)
            ' DL_File is one fixed path shared by all add-ons, and each install writes over it.
            myWebClient.DownloadFileAsync(New Uri(PallyPower_DL), DL_File) 'Wir laden uns die Datei
            ' Set after DownloadFileAsync, not before. A click while another download is still
            ' running ends at Download_Running, so the running download keeps its own checksum.
            ' DownloadFileCompleted is raised through the UI message loop, so it cannot fire
            ' before this line has run.
            Orgin_MD5 = PallyPower_MD5
        ElseIf PallyPower_Install.Text = Button_Deinstall Then 'Wenn der Button "Deinstallieren" ist dann müssen wir es löschen
            Try
                ' Delete with True removes the folder with all its content. A missing folder
                ' throws DirectoryNotFoundException, which the Catch turns into an error balloon.
                Delete(WoW_Addon_Pfad & "\PallyPower", True)
                ' The four-argument overload sets title, text and icon on every call, so text and
                ' icon left on NotifyIcon1 by an earlier error balloon do not carry over. Windows
                ' limits the balloon time, so 50000 and 100000 ms do not keep it up that long.
                Main.NotifyIcon1.ShowBalloonTip(50000, "WoW Launcher", "Deinstallation Abgeschlossen", ToolTipIcon.Info)
            Catch ex As Exception
                ' These properties stay on NotifyIcon1 until changed. The one-argument
                ' ShowBalloonTip then shows them with whatever title is currently set.
                Main.NotifyIcon1.BalloonTipText = "Fehler beim Löschen" & vbCrLf & "Fehler: " & ex.Message
                Main.NotifyIcon1.BalloonTipIcon = ToolTipIcon.Error
                Main.NotifyIcon1.ShowBalloonTip(100000)
            End Try

            ' This runs after a success and after a caught error, so the buttons match what is
            ' left on disk.
            Check_Folder()
        Else
            ' Reached when the button text matches neither value. Most other handlers have no such
            ' branch and ignore the click.
            Main.NotifyIcon1.ShowBalloonTip(100000, "WoW Launcher", "Unbekannter Fehler", ToolTipIcon.Error)
        End If
    End Sub
#End Region
#End Region

#Region "Other"
#Region "Altoholic"
    Private Sub Altoholic_Install_Click(sender As Object, e As EventArgs) Handles Altoholic_Install.Click
        If Altoholic_Install.Text = Button_Install Then 'Wenn der Button "Installieren" ist dann ist ein Download fällig
            If Download_Running() Then Exit Sub
            Me.Text = "Download wird gestartet..." 'Ändert die Form beschriftung(WICHTIG ist am ende das sie wider Addons heißt)
            myWebClient.DownloadFileAsync(New Uri(Altoholic_DL), DL_File) 'Wir laden uns die Datei
            Orgin_MD5 = Altoholic_MD5
        ElseIf Altoholic_Install.Text = Button_Deinstall Then 'Wenn der Button "Deinstallieren" ist dann müssen wir es löschen
            Dim myHead_Folder As String() 'Array(Liste) der Ordner die am gleichem Ort sind welche wir suchen
            Dim myFoundFolder As String  'Einzelordner des Arrays Myhead_Folder. Also wird hier immer nur ein Ordner abgespeichert
            Dim myHead_Folder1 As String()
            Dim myFoundFolder1 As String

            Try
                ' GetDirectories looks only at the top level of WoW_Addon_Pfad and returns only
                ' folders that exist. No match means nothing is deleted, and the success balloon is
                ' still shown.
                myHead_Folder = GetDirectories(WoW_Addon_Pfad, "Altoholic*") 'Jetzt kommt die eingentliche Zuweisung.
                For Each myFoundFolder In myHead_Folder 'Wir lesen aus der Collection die Ordner aus
                    ' If a folder cannot be deleted, the Catch shows the error and later folders stay.
                    Delete(myFoundFolder, True) 'Der Ordner wird gelöscht
                Next myFoundFolder

                ' Every folder whose name starts with DataStore is removed, whichever add-on it came
                ' with.
                myHead_Folder1 = GetDirectories(WoW_Addon_Pfad, "DataStore*") 'Jetzt kommt die eingentliche Zuweisung.
                For Each myFoundFolder1 In myHead_Folder1 'Wir lesen aus der Collection die Ordner aus
                    Delete(myFoundFolder1, True) 'Der Ordner wird gelöscht
                Next myFoundFolder1
                Main.NotifyIcon1.ShowBalloonTip(50000, "WoW Launcher", "Deinstallation Abgeschlossen", ToolTipIcon.Info)
            Catch ex As Exception
                Main.NotifyIcon1.BalloonTipText = "Fehler beim Löschen" & vbCrLf & "Fehler: " & ex.Message
                Main.NotifyIcon1.BalloonTipIcon = ToolTipIcon.Error
                Main.NotifyIcon1.ShowBalloonTip(100000)
            End Try
            ' Runs after a success and after a caught error.
            Check_Folder() 'Überprüft alle Ordner und stellt die Variablen für die Buttons um.
        Else
            Main.NotifyIcon1.ShowBalloonTip(100000, "WoW Launcher", "Unbekannter Fehler", ToolTipIcon.Error)
        End If

    End Sub
#End Region
#Region "Auctioneer"
    Private Sub Auctioneer_Install_Click(sender As Object, e As EventArgs) Handles Auctioneer_Install.Click
        If Auctioneer_Install.Text = Button_Install Then 'Wenn der Button "Installieren" ist dann ist ein Download fällig
            If Download_Running() Then Exit Sub
            Me.Text = "Download wird gestartet..." 'Ändert die Form beschriftung(WICHTIG ist am ende das sie wider Addons heißt)
            myWebClient.DownloadFileAsync(New Uri(Auctioneer_DL), DL_File) 'Wir laden uns die Datei
            Orgin_MD5 = Auctioneer_MD5
        ElseIf Auctioneer_Install.Text = Button_Deinstall Then 'Wenn der Button "Deinstallieren" ist dann müssen wir es löschen
            Try
                Dim myHead_Folder As String() 'Array(Liste) der Ordner die am gleichem Ort sind welche wir suchen
                Dim myFoundFolder As String  'Einzelordner des Arrays Myhead_Folder. Also wird hier immer nur ein Ordner abgespeichert

                Dim myHead_Folder1 As String() 'Array(Liste) der Ordner die am gleichem Ort sind welche wir suchen
                Dim myFoundFolder1 As String  'Einzelordner des Arrays Myhead_Folder1. Also wird hier immer nur ein Ordner abgespeichert

                ' Inside the Try, the first failed Delete skips all later ones. A missing fixed-name
                ' folder is passed over.
                If Exists(WoW_Addon_Pfad & "\!Swatter") Then Delete(WoW_Addon_Pfad & "\!Swatter", True)
                ' Only names starting with "Auc-" match; a folder named Auctioneer would not.
                myHead_Folder = GetDirectories(WoW_Addon_Pfad, "Auc-*") 'Jetzt kommt die eingentliche Zuweisung.
                For Each myFoundFolder In myHead_Folder 'Wir lesen aus der Collection die Ordner aus
                    Delete(myFoundFolder, True) 'Der Ordner wird gelöscht
                Next myFoundFolder
                'Enchantrix
                myHead_Folder1 = GetDirectories(WoW_Addon_Pfad, "Enchantrix*") 'Jetzt kommt die eingentliche Zuweisung.
                For Each myFoundFolder1 In myHead_Folder1 'Wir lesen aus der Collection die Ordner aus
                    Delete(myFoundFolder1, True) 'Der Ordner wird gelöscht
                Next myFoundFolder1
                If Exists(WoW_Addon_Pfad & "\BeanCounter") Then Delete(WoW_Addon_Pfad & "\BeanCounter", True)
                If Exists(WoW_Addon_Pfad & "\Informant") Then Delete(WoW_Addon_Pfad & "\Informant", True)
                If Exists(WoW_Addon_Pfad & "\SlideBar") Then Delete(WoW_Addon_Pfad & "\SlideBar", True)
                If Exists(WoW_Addon_Pfad & "\Stubby") Then Delete(WoW_Addon_Pfad & "\Stubby", True)
                Main.NotifyIcon1.ShowBalloonTip(50000, "WoW Launcher", "Deinstallation Abgeschlossen", ToolTipIcon.Info)
            Catch ex As Exception
                Main.NotifyIcon1.BalloonTipText = "Fehler beim Löschen" & vbCrLf & "Fehler: " & ex.Message
                Main.NotifyIcon1.BalloonTipIcon = ToolTipIcon.Error
                Main.NotifyIcon1.ShowBalloonTip(100000)
            End Try

            'Überprüft alle Ordner und stellt die Variablen für die Buttons um.
            Check_Folder()
        End If
    End Sub
#End Region
#Region "MobMap"
    Private Sub MobMap_Install_Click(sender As Object, e As EventArgs) Handles MobMap_Install.Click
        If MobMap_Install.Text = Button_Install Then 'Wenn der Button "Installieren" ist dann ist ein Download fällig
            If Download_Running() Then Exit Sub
            Me.Text = "Download wird gestartet..." 'Ändert die Form beschriftung(WICHTIG ist am ende das sie wider Addons heißt)
            myWebClient.DownloadFileAsync(New Uri(MobMap_DL), DL_File) 'Wir laden uns die Datei
            Orgin_MD5 = MobMap_MD5
        ElseIf MobMap_Install.Text = Button_Deinstall Then 'Wenn der Button "Deinstallieren" ist dann müssen wir es löschen
            Dim myHead_Folder As String()
            Dim myFoundFolder As String

            Try
                myHead_Folder = GetDirectories(WoW_Addon_Pfad, "MobMap*")
                For Each myFoundFolder In myHead_Folder
                    Delete(myFoundFolder, True)
                Next myFoundFolder
                Main.NotifyIcon1.ShowBalloonTip(50000, "WoW Launcher", "Deinstallation Abgeschlossen", ToolTipIcon.Info)
            Catch ex As Exception
                Main.NotifyIcon1.BalloonTipText = "Fehler beim Löschen" & vbCrLf & "Fehler: " & ex.Message
                Main.NotifyIcon1.BalloonTipIcon = ToolTipIcon.Error
                Main.NotifyIcon1.ShowBalloonTip(100000)
            End Try
            Check_Folder() 'Überprüft alle Ordner und stellt die Variablen für die Buttons um.
        End If
    End Sub
#End Region
#Region "ACP"
    Private Sub ACP_Install_Click(sender As Object, e As EventArgs) Handles ACP_Install.Click
        If ACP_Install.Text = Button_Install Then 'Wenn der Button "Installieren" ist dann ist ein Download fällig
            If Download_Running() Then Exit Sub
            Me.Text = "Download wird gestartet..." 'Ändert die Form beschriftung(WICHTIG ist am ende das sie wider Addons heißt)
            myWebClient.DownloadFileAsync(New Uri(ACP_DL), DL_File) 'Wir laden uns die Datei
            Orgin_MD5 = ACP_MD5
        ElseIf ACP_Install.Text = Button_Deinstall Then 'Wenn der Button "Deinstallieren" ist dann müssen wir es löschen
            Try 'Wir fangen mögliche Fehler ab
                Delete(WoW_Addon_Pfad & "\ACP", True)
                ' The success balloon appears only when Delete returned, so a missing ACP folder
                ' shows the error balloon instead.
                Main.NotifyIcon1.ShowBalloonTip(50000, "WoW Launcher", "Deinstallation Abgeschlossen", ToolTipIcon.Info)
            Catch ex As Exception
                Main.NotifyIcon1.BalloonTipText = "Fehler beim Löschen" & vbCrLf & "Fehler: " & ex.Message
                Main.NotifyIcon1.BalloonTipIcon = ToolTipIcon.Error
                Main.NotifyIcon1.ShowBalloonTip(100000)
            End Try
            Check_Folder() 'Überprüft alle Ordner und stellt die Variablen für die Buttons um.
        End If
    End Sub
#End Region
#End Region

#Region "Raider"

#Region "AckisRecipeList"
    Private Sub AckisRecipeList_Install_Click(sender As Object, e As EventArgs) Handles AckisRecipeList_Install.Click
        If AckisRecipeList_Install.Text = Button_Install Then 'Wenn der Button "Installieren" ist dann ist ein Download fällig
            If Download_Running() Then Exit Sub
            Me.Text = "Download wird gestartet..." 'Ändert die Form beschriftung(WICHTIG ist am ende das sie wider Addons heißt)
            myWebClient.DownloadFileAsync(New Uri(AckisRecipeList_DL), DL_File) 'Wir laden uns die Datei
            Orgin_MD5 = AckisRecipeList_MD5
        ElseIf AckisRecipeList_Install.Text = Button_Deinstall Then 'Wenn der Button "Deinstallieren" ist dann müssen wir es löschen
            Dim myHead_Folder As String()
            Dim myFoundFolder As String

            Try
                myHead_Folder = GetDirectories(WoW_Addon_Pfad, "AckisRecipeList*")
                For Each myFoundFolder In myHead_Folder
                    Delete(myFoundFolder, True)
                Next myFoundFolder
                Main.NotifyIcon1.ShowBalloonTip(50000, "WoW Launcher", "Deinstallation Abgeschlossen", ToolTipIcon.Info)
            Catch ex As Exception
                Main.NotifyIcon1.BalloonTipText = "Fehler beim Löschen" & vbCrLf & "Fehler: " & ex.Message
                Main.NotifyIcon1.BalloonTipIcon = ToolTipIcon.Error
                Main.NotifyIcon1.ShowBalloonTip(100000)
            End Try
            Check_Folder() 'Überprüft alle Ordner und stellt die Variablen für die Buttons um.
        End If
    End Sub
#End Region

#Region "DBM"
    Private Sub DBM_Install_Click(sender As Object, e As EventArgs) Handles DBM_Install.Click
        If DBM_Install.Text = Button_Install Then 'Wenn der Button "Installieren" ist dann ist ein Download fällig
            If Download_Running() Then Exit Sub
            Me.Text = "Download wird gestartet..." 'Ändert die Form beschriftung(WICHTIG ist am ende das sie wider Addons heißt)
            myWebClient.DownloadFileAsync(New Uri(DBM_DL), DL_File) 'Wir laden uns die Datei
            Orgin_MD5 = DBM_MD5
        ElseIf DBM_Install.Text = Button_Deinstall Then 'Wenn der Button "Deinstallieren" ist dann müssen wir es löschen
            Dim myHead_Folder As String()
            Dim myFoundFolder As String

            Try
                ' Only folders with the hyphen right after DBM match.
                myHead_Folder = GetDirectories(WoW_Addon_Pfad, "DBM-*")
                For Each myFoundFolder In myHead_Folder
                    Delete(myFoundFolder, True)
                Next myFoundFolder
                Main.NotifyIcon1.ShowBalloonTip(50000, "WoW Launcher", "Deinstallation Abgeschlossen", ToolTipIcon.Info)
            Catch ex As Exception
                Main.NotifyIcon1.BalloonTipText = "Fehler beim Löschen" & vbCrLf & "Fehler: " & ex.Message
                Main.NotifyIcon1.BalloonTipIcon = ToolTipIcon.Error
                Main.NotifyIcon1.ShowBalloonTip(100000)
            End Try
            Check_Folder() 'Überprüft alle Ordner und stellt die Variablen für die Buttons um.
        End If
    End Sub
#End Region
#Region "Silver_Dragon"
    Private Sub Silver_Dragon_Install_Click(sender As Object, e As EventArgs) Handles Silver_Dragon_Install.Click
        If Silver_Dragon_Install.Text = Button_Install Then 'Wenn der Button "Installieren" ist dann ist ein Download fällig
            If Download_Running() Then Exit Sub
            Me.Text = "Download wird gestartet..." 'Ändert die Form beschriftung(WICHTIG ist am ende das sie wider Addons heißt)
            myWebClient.DownloadFileAsync(New Uri(Silver_Dragon_DL), DL_File) 'Wir laden uns die Datei
            Orgin_MD5 = Silver_Dragon_MD5
        ElseIf Silver_Dragon_Install.Text = Button_Deinstall Then 'Wenn der Button "Deinstallieren" ist dann müssen wir es löschen
            Dim myHead_Folder As String()
            Dim myFoundFolder As String
            Try
                ' The pattern has no underscore, unlike the control names.
                myHead_Folder = GetDirectories(WoW_Addon_Pfad, "SilverDragon*")
                For Each myFoundFolder In myHead_Folder
                    Delete(myFoundFolder, True)
                Next myFoundFolder
                Main.NotifyIcon1.ShowBalloonTip(50000, "WoW Launcher", "Deinstallation Abgeschlossen", ToolTipIcon.Info)
            Catch ex As Exception
                Main.NotifyIcon1.BalloonTipText = "Fehler beim Löschen" & vbCrLf & "Fehler: " & ex.Message
                Main.NotifyIcon1.BalloonTipIcon = ToolTipIcon.Error
                Main.NotifyIcon1.ShowBalloonTip(100000)
            End Try
            Check_Folder() 'Überprüft alle Ordner und stellt die Variablen für die Buttons um.
        End If
    End Sub
#End Region
#End Region

#Region "Healer"
#Region "HealBot"
    Private Sub HealBot_Install_Click(sender As Object, e As EventArgs) Handles HealBot_Install.Click
        If HealBot_Install.Text = Button_Install Then 'Wenn der Button "Installieren" ist dann ist ein Download fällig
            If Download_Running() Then Exit Sub
            Me.Text = "Download wird gestartet..." 'Ändert die Form beschriftung(WICHTIG ist am ende das sie wider Addons heißt)
            myWebClient.DownloadFileAsync(New Uri(HealBot_DL), DL_File) 'Wir laden uns die Datei
            Orgin_MD5 = HealBot_MD5
        ElseIf HealBot_Install.Text = Button_Deinstall Then 'Wenn der Button "Deinstallieren" ist dann müssen wir es löschen
            Dim myHead_Folder As String()
            Dim myFoundFolder As String

            Try
                ' The wildcard stands in front, so only names ending in HealBot match. A name that
                ' starts with HealBot and has a suffix does not.
                myHead_Folder = GetDirectories(WoW_Addon_Pfad, "*HealBot")
                For Each myFoundFolder In myHead_Folder
                    Delete(myFoundFolder, True)
                Next myFoundFolder
                Main.NotifyIcon1.ShowBalloonTip(50000, "WoW Launcher", "Deinstallation Abgeschlossen", ToolTipIcon.Info)
            Catch ex As Exception
                Main.NotifyIcon1.BalloonTipText = "Fehler beim Löschen" & vbCrLf & "Fehler: " & ex.Message
                Main.NotifyIcon1.BalloonTipIcon = ToolTipIcon.Error
                Main.NotifyIcon1.ShowBalloonTip(100000)
            End Try
            Check_Folder() 'Überprüft alle Ordner und stellt die Variablen für die Buttons um.
        End If
    End Sub
#End Region
#End Region

#Region "Other"
#Region "GearScore"
    Private Sub GearScore_Install_Click(sender As Object, e As EventArgs) Handles GearScore_Install.Click
        If GearScore_Install.Text = Button_Install Then 'Wenn der Button "Installieren" ist dann ist ein Download fällig
            If Download_Running() Then Exit Sub
            Me.Text = "Download wird gestartet..." 'Ändert die Form beschriftung(WICHTIG ist am ende das sie wider Addons heißt)
            myWebClient.DownloadFileAsync(New Uri(GearScore_DL), DL_File) 'Wir laden uns die Datei
            Orgin_MD5 = GearScore_MD5
        ElseIf GearScore_Install.Text = Button_Deinstall Then 'Wenn der Button "Deinstallieren" ist dann müssen wir es löschen
            Try
                ' A missing GearScore or BonusScanner is passed over.
                If Exists(WoW_Addon_Pfad & "\GearScore") Then Delete(WoW_Addon_Pfad & "\GearScore", True)
                If Exists(WoW_Addon_Pfad & "\BonusScanner") Then Delete(WoW_Addon_Pfad & "\BonusScanner", True)
                Main.NotifyIcon1.ShowBalloonTip(50000, "WoW Launcher", "Deinstallation Abgeschlossen", ToolTipIcon.Info)
            Catch ex As Exception
                Main.NotifyIcon1.BalloonTipText = "Fehler beim Löschen" & vbCrLf & "Fehler: " & ex.Message
                Main.NotifyIcon1.BalloonTipIcon = ToolTipIcon.Error
                Main.NotifyIcon1.ShowBalloonTip(100000)
            End Try
            'Überprüft alle Ordner und stellt die Variablen für die Buttons um.
            Check_Folder()
        End If
    End Sub
#End Region
#Region "RaidRoll"
    Private Sub RaidRoll_Install_Click(sender As Object, e As EventArgs) Handles RaidRoll_Install.Click
        If RaidRoll_Install.Text = Button_Install Then 'Wenn der Button "Installieren" ist dann ist ein Download fällig
            If Download_Running() Then Exit Sub
            Me.Text = "Download wird gestartet..." 'Ändert die Form beschriftung(WICHTIG ist am ende das sie wider Addons heißt)
            myWebClient.DownloadFileAsync(New Uri(RaidRoll_DL), DL_File) 'Wir laden uns die Datei
            Orgin_MD5 = RaidRoll_MD5
        ElseIf RaidRoll_Install.Text = Button_Deinstall Then 'Wenn der Button "Deinstallieren" ist dann müssen wir es löschen
            Dim myHead_Folder As String()
            Dim myFoundFolder As String

            Try
                myHead_Folder = GetDirectories(WoW_Addon_Pfad, "RaidRoll*")
                For Each myFoundFolder In myHead_Folder
                    Delete(myFoundFolder, True)
                Next myFoundFolder
                Main.NotifyIcon1.ShowBalloonTip(50000, "WoW Launcher", "Deinstallation Abgeschlossen", ToolTipIcon.Info)
            Catch ex As Exception
                Main.NotifyIcon1.BalloonTipText = "Fehler beim Löschen" & vbCrLf & "Fehler: " & ex.Message
                Main.NotifyIcon1.BalloonTipIcon = ToolTipIcon.Error
                Main.NotifyIcon1.ShowBalloonTip(100000)
            End Try
            Check_Folder() 'Überprüft alle Ordner und stellt die Variablen für die Buttons um.
        End If
    End Sub
#End Region
#End Region

#Region "Tank"
#Region "Grid"
    Private Sub Grid_Install_Click(sender As Object, e As EventArgs) Handles Grid_Install.Click
        If Grid_Install.Text = Button_Install Then 'Wenn der Button "Installieren" ist dann ist ein Download fällig
            If Download_Running() Then Exit Sub
            Me.Text = "Download wird gestartet..." 'Ändert die Form beschriftung(WICHTIG ist am ende das sie wider Addons heißt)
            myWebClient.DownloadFileAsync(New Uri(Grid_DL), DL_File) 'Wir laden uns die Datei
            Orgin_MD5 = Grid_MD5
        ElseIf Grid_Install.Text = Button_Deinstall Then 'Wenn der Button "Deinstallieren" ist dann müssen wir es löschen
            Try 'Wir fangen mögliche Fehler ab
                Delete(WoW_Addon_Pfad & "\Grid", True)
                Main.NotifyIcon1.ShowBalloonTip(50000, "WoW Launcher", "Deinstallation Abgeschlossen", ToolTipIcon.Info)
            Catch ex As Exception
                Main.NotifyIcon1.BalloonTipText = "Fehler beim Löschen" & vbCrLf & "Fehler: " & ex.Message
                Main.NotifyIcon1.BalloonTipIcon = ToolTipIcon.Error
                Main.NotifyIcon1.ShowBalloonTip(100000)
            End Try

            Check_Folder() 'Überprüft alle Ordner und stellt die Variablen für die Buttons um.
        End If
    End Sub
#End Region
#Region "Omen"
    Private Sub Omen_Install_Click(sender As Object, e As EventArgs) Handles Omen_Install.Click
        If Omen_Install.Text = Button_Install Then 'Wenn der Button "Installieren" ist dann ist ein Download fällig
            If Download_Running() Then Exit Sub
            Me.Text = "Download wird gestartet..." 'Ändert die Form beschriftung(WICHTIG ist am ende das sie wider Addons heißt)
            myWebClient.DownloadFileAsync(New Uri(Omen_DL), DL_File) 'Wir laden uns die Datei
            Orgin_MD5 = Omen_MD5
        ElseIf Omen_Install.Text = Button_Deinstall Then 'Wenn der Button "Deinstallieren" ist dann müssen wir es löschen
            Try 'Wir fangen mögliche Fehler ab
                Delete(WoW_Addon_Pfad & "\Omen", True)
                Main.NotifyIcon1.ShowBalloonTip(50000, "WoW Launcher", "Deinstallation Abgeschlossen", ToolTipIcon.Info)
            Catch ex As Exception
                Main.NotifyIcon1.BalloonTipText = "Fehler beim Löschen" & vbCrLf & "Fehler: " & ex.Message
                Main.NotifyIcon1.BalloonTipIcon = ToolTipIcon.Error
                Main.NotifyIcon1.ShowBalloonTip(100000)
            End Try
            Check_Folder() 'Überprüft alle Ordner und stellt die Variablen für die Buttons um.
        End If
    End Sub
#End Region
#End Region

#Region "Other"
#Region "WIM"
    Private Sub WIM_Install_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WIM_Install.Click
        If WIM_Install.Text = Button_Install Then 'Wenn der Button "Installieren" ist dann ist ein Download fällig
            If Download_Running() Then Exit Sub
            Me.Text = "Download wird gestartet..." 'Ändert die Form beschriftung(WICHTIG ist am ende das sie wider Addons heißt)
            myWebClient.DownloadFileAsync(New Uri(WIM_DL), DL_File) 'Wir laden uns die Datei
            Orgin_MD5 = WIM_MD5
        ElseIf WIM_Install.Text = Button_Deinstall Then 'Wenn der Button "Deinstallieren" ist dann müssen wir es löschen
            Try 'Wir fangen mögliche Fehler ab
                Delete(WoW_Addon_Pfad & "\WIM", True)
                Main.NotifyIcon1.ShowBalloonTip(50000, "WoW Launcher", "Deinstallation Abgeschlossen", ToolTipIcon.Info)
            Catch ex As Exception
                Main.NotifyIcon1.BalloonTipText = "Fehler beim Löschen" & vbCrLf & "Fehler: " & ex.Message
                Main.NotifyIcon1.BalloonTipIcon = ToolTipIcon.Error
                Main.NotifyIcon1.ShowBalloonTip(100000)
            End Try
            Check_Folder() 'Überprüft alle Ordner und stellt die Variablen für die Buttons um.
        End If
    End Sub
#End Region
#Region "Postal"
    Private Sub Postal_Install_Click(sender As Object, e As EventArgs) Handles Postal_Install.Click
        If Postal_Install.Text = Button_Install Then 'Wenn der Button "Installieren" ist dann ist ein Download fällig
            If Download_Running() Then Exit Sub
            Me.Text = "Download wird gestartet..." 'Ändert die Form beschriftung(WICHTIG ist am ende das sie wider Addons heißt)
            myWebClient.DownloadFileAsync(New Uri(Postal_DL), DL_File) 'Wir laden uns die Datei
            Orgin_MD5 = Postal_MD5
        ElseIf Postal_Install.Text = Button_Deinstall Then 'Wenn der Button "Deinstallieren" ist dann müssen wir es löschen
            Try 'Wir fangen mögliche Fehler ab
                Delete(WoW_Addon_Pfad & "\Postal", True)
                Main.NotifyIcon1.ShowBalloonTip(50000, "WoW Launcher", "Deinstallation Abgeschlossen", ToolTipIcon.Info)
            Catch ex As Exception
                Main.NotifyIcon1.BalloonTipText = "Fehler beim Löschen" & vbCrLf & "Fehler: " & ex.Message
                Main.NotifyIcon1.BalloonTipIcon = ToolTipIcon.Error
                Main.NotifyIcon1.ShowBalloonTip(100000)
            End Try
            Check_Folder() 'Überprüft alle Ordner und stellt die Variablen für die Buttons um.
        End If
    End Sub
#End Region
#Region "Minimap"
    Private Sub Minimap_Install_Click(sender As Object, e As EventArgs) Handles Minimap_Install.Click
        If Minimap_Install.Text = Button_Install Then 'Wenn der Button "Installieren" ist dann ist ein Download fällig
            If Download_Running() Then Exit Sub
            Me.Text = "Download wird gestartet..." 'Ändert die Form beschriftung(WICHTIG ist am ende das sie wider Addons heißt)
            myWebClient.DownloadFileAsync(New Uri(Minimap_DL), DL_File) 'Wir laden uns die Datei
            Orgin_MD5 = Minimap_MD5
        ElseIf Minimap_Install.Text = Button_Deinstall Then 'Wenn der Button "Deinstallieren" ist dann müssen wir es löschen
            Dim myHead_Folder As String()
            Dim myFoundFolder As String

            Try
                myHead_Folder = GetDirectories(WoW_Addon_Pfad, "MinimapButtonFrame*")
                For Each myFoundFolder In myHead_Folder
                    Delete(myFoundFolder, True)
                Next myFoundFolder
                Main.NotifyIcon1.ShowBalloonTip(50000, "WoW Launcher", "Deinstallation Abgeschlossen", ToolTipIcon.Info)
            Catch ex As Exception
                Main.NotifyIcon1.BalloonTipText = "Fehler beim Löschen" & vbCrLf & "Fehler: " & ex.Message
                Main.NotifyIcon1.BalloonTipIcon = ToolTipIcon.Error
                Main.NotifyIcon1.ShowBalloonTip(100000)
            End Try
            Check_Folder() 'Überprüft alle Ordner und stellt die Variablen für die Buttons um.
        End If
    End Sub
#End Region
#Region "Titan"

    Private Sub Titan_Install_Click(sender As Object, e As EventArgs) Handles Titan_Install.Click
        If Titan_Install.Text = Button_Install Then 'Wenn der Button "Installieren" ist dann ist ein Download fällig
            If Download_Running() Then Exit Sub
            Me.Text = "Download wird gestartet..." 'Ändert die Form beschriftung(WICHTIG ist am ende das sie wider Addons heißt)
            myWebClient.DownloadFileAsync(New Uri(Titan_DL), DL_File) 'Wir laden uns die Datei
            Orgin_MD5 = Titan_MD5
        ElseIf Titan_Install.Text = Button_Deinstall Then 'Wenn der Button "Deinstallieren" ist dann müssen wir es löschen
            Dim myHead_Folder As String()
            Dim myFoundFolder As String
            Try
                ' This also catches any other folder whose name begins with Titan.
                myHead_Folder = GetDirectories(WoW_Addon_Pfad, "Titan*")
                For Each myFoundFolder In myHead_Folder
                    Delete(myFoundFolder, True)
                Next myFoundFolder
                Main.NotifyIcon1.ShowBalloonTip(50000, "WoW Launcher", "Deinstallation Abgeschlossen", ToolTipIcon.Info)
            Catch ex As Exception
                Main.NotifyIcon1.BalloonTipText = "Fehler beim Löschen" & vbCrLf & "Fehler: " & ex.Message
                Main.NotifyIcon1.BalloonTipIcon = ToolTipIcon.Error
                Main.NotifyIcon1.ShowBalloonTip(100000)
            End Try
            Check_Folder() 'Überprüft alle Ordner und stellt die Variablen für die Buttons um.
        End If
    End Sub
#End Region
#Region "Chatter"
    Private Sub Chatter_Install_Click(sender As Object, e As EventArgs) Handles Chatter_Install.Click
        If Chatter_Install.Text = Button_Install Then 'Wenn der Button "Installieren" ist dann ist ein Download fällig
            If Download_Running() Then Exit Sub
            Me.Text = "Download wird gestartet..." 'Ändert die Form beschriftung(WICHTIG ist am ende das sie wider Addons heißt)
            myWebClient.DownloadFileAsync(New Uri(Chatter_DL), DL_File) 'Wir laden uns die Datei
            Orgin_MD5 = Chatter_MD5
        ElseIf Chatter_Install.Text = Button_Deinstall Then 'Wenn der Button "Deinstallieren" ist dann müssen wir es löschen
            Dim myHead_Folder As String()
            Dim myFoundFolder As String
            Try
                ' As with every prefix pattern here, any folder starting with these letters is
                ' removed.
                myHead_Folder = GetDirectories(WoW_Addon_Pfad, "Chatter*")
                For Each myFoundFolder In myHead_Folder
                    Delete(myFoundFolder, True)
                Next myFoundFolder
                Main.NotifyIcon1.ShowBalloonTip(50000, "WoW Launcher", "Deinstallation Abgeschlossen", ToolTipIcon.Info)
            Catch ex As Exception
                Main.NotifyIcon1.BalloonTipText = "Fehler beim Löschen" & vbCrLf & "Fehler: " & ex.Message
                Main.NotifyIcon1.BalloonTipIcon = ToolTipIcon.Error
                Main.NotifyIcon1.ShowBalloonTip(100000)
            End Try
            Check_Folder() 'Überprüft alle Ordner und stellt die Variablen für die Buttons um.
        End If
    End Sub
#End Region
#Region "AtlasLoot"
    Private Sub AtlasLoot_Install_Click(sender As Object, e As EventArgs) Handles AtlasLoot_Install.Click
        If AtlasLoot_Install.Text = Button_Install Then 'Wenn der Button "Installieren" ist dann ist ein Download fällig
            If Download_Running() Then Exit Sub
            Me.Text = "Download wird gestartet..." 'Ändert die Form beschriftung(WICHTIG ist am ende das sie wider Addons heißt)
            myWebClient.DownloadFileAsync(New Uri(AtlasLoot_DL), DL_File) 'Wir laden uns die Datei
            Orgin_MD5 = AtlasLoot_MD5
        ElseIf AtlasLoot_Install.Text = Button_Deinstall Then 'Wenn der Button "Deinstallieren" ist dann müssen wir es löschen
            Dim myHead_Folder As String()
            Dim myFoundFolder As String
            Try
                myHead_Folder = GetDirectories(WoW_Addon_Pfad, "AtlasLoot*")
                For Each myFoundFolder In myHead_Folder
                    Delete(myFoundFolder, True)
                Next myFoundFolder
                Main.NotifyIcon1.ShowBalloonTip(50000, "WoW Launcher", "Deinstallation Abgeschlossen", ToolTipIcon.Info)
            Catch ex As Exception
                Main.NotifyIcon1.BalloonTipText = "Fehler beim Löschen" & vbCrLf & "Fehler: " & ex.Message
                Main.NotifyIcon1.BalloonTipIcon = ToolTipIcon.Error
                Main.NotifyIcon1.ShowBalloonTip(100000)
            End Try
            Check_Folder() 'Überprüft alle Ordner und stellt die Variablen für die Buttons um.
        End If
    End Sub
#End Region
#End Region

#Region "Hide-Other"
#Region "Bartender"
    Private Sub Bartender_Install_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bartender_Install.Click
        If Bartender_Install.Text = Button_Install Then 'Wenn der Button "Installieren" ist dann ist ein Download fällig
            If Download_Running() Then Exit Sub
            Me.Text = "Download wird gestartet..." 'Ändert die Form beschriftung(WICHTIG ist am ende das sie wider Addons heißt)
            myWebClient.DownloadFileAsync(New Uri(Bartender_DL), DL_File) 'Wir laden uns die Datei
            Orgin_MD5 = Bartender_MD5
        ElseIf Bartender_Install.Text = Button_Deinstall Then 'Wenn der Button "Deinstallieren" ist dann müssen wir es löschen
            Dim myHead_Folder As String()
            Dim myFoundFolder As String
            Try
                myHead_Folder = GetDirectories(WoW_Addon_Pfad, "Bartender*")
                For Each myFoundFolder In myHead_Folder
                    Delete(myFoundFolder, True)
                Next myFoundFolder
                Main.NotifyIcon1.ShowBalloonTip(50000, "WoW Launcher", "Deinstallation Abgeschlossen", ToolTipIcon.Info)
            Catch ex As Exception
                Main.NotifyIcon1.BalloonTipText = "Fehler beim Löschen" & vbCrLf & "Fehler: " & ex.Message
                Main.NotifyIcon1.BalloonTipIcon = ToolTipIcon.Error
                Main.NotifyIcon1.ShowBalloonTip(100000)
            End Try
            Check_Folder() 'Überprüft alle Ordner und stellt die Variablen für die Buttons um.
        End If
    End Sub
#End Region
#Region "ClassTimer"
    Private Sub ClassTimer_Install_Click(sender As Object, e As EventArgs) Handles ClassTimer_Install.Click
        If ClassTimer_Install.Text = Button_Install Then 'Wenn der Button "Installieren" ist dann ist ein Download fällig
            If Download_Running() Then Exit Sub
            Me.Text = "Download wird gestartet..." 'Ändert die Form beschriftung(WICHTIG ist am ende das sie wider Addons heißt)
            myWebClient.DownloadFileAsync(New Uri(ClassTimer_DL), DL_File) 'Wir laden uns die Datei
            Orgin_MD5 = ClassTimer_MD5
        ElseIf ClassTimer_Install.Text = Button_Deinstall Then 'Wenn der Button "Deinstallieren" ist dann müssen wir es löschen
            Dim myHead_Folder As String()
            Dim myFoundFolder As String
            Try
                myHead_Folder = GetDirectories(WoW_Addon_Pfad, "ClassTimer*")
                For Each myFoundFolder In myHead_Folder
                    Delete(myFoundFolder, True)
                Next myFoundFolder
                Main.NotifyIcon1.ShowBalloonTip(50000, "WoW Launcher", "Deinstallation Abgeschlossen", ToolTipIcon.Info)
            Catch ex As Exception
                Main.NotifyIcon1.BalloonTipText = "Fehler beim Löschen" & vbCrLf & "Fehler: " & ex.Message
                Main.NotifyIcon1.BalloonTipIcon = ToolTipIcon.Error
                Main.NotifyIcon1.ShowBalloonTip(100000)
            End Try
            Check_Folder() 'Überprüft alle Ordner und stellt die Variablen für die Buttons um.
        End If
    End Sub
#End Region
#Region "VIPTeleport"
    Private Sub VIPTeleport_Install_Click(sender As Object, e As EventArgs) Handles VIPTeleport_Install.Click
        ' Only a Yes to the first question starts the download. A No leads to a second question
        ' about opening the VIP information page.
        If VIPTeleport_Install.Text = Button_Install Then 'Fragt den Nutzer ob die VIP's Datei Runtergeladen werden soll.
            ' A YesNo box returns only Yes or No.
            Dim myanswer As MsgBoxResult = MsgBox("Sind sie auch VIP?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question)
            If myanswer = MsgBoxResult.Yes Then
                If Download_Running() Then Exit Sub
                Me.Text = "Download wird gestartet..." 'Ändert die Form beschriftung(WICHTIG ist am ende das sie wider Addons heißt)
                myWebClient.DownloadFileAsync(New Uri(VIPTeleport_DL), DL_File) 'Wir laden uns die Datei
                Orgin_MD5 = VIPTeleport_MD5
            ElseIf myanswer = MsgBoxResult.No Then
                myanswer = MsgBox("Wollen sie sich über den VIP Status Informieren?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question)
                If myanswer = MsgBoxResult.Yes Then
                    ' Process.Start with a web address opens it in the program registered for such
                    ' links.
                    Process.Start("http://server.example/#/bankverbindung")
                Else
                    ' The one-argument call below shows this text with the title currently set on
                    ' NotifyIcon1.
                    Main.NotifyIcon1.BalloonTipText = "Installation abgebrochen"
                    Main.NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
                    Main.NotifyIcon1.ShowBalloonTip(100000)
                End If
            Else
                Main.NotifyIcon1.ShowBalloonTip(100000, "WoW Launcher", "Installation abgebrochen", ToolTipIcon.Info)
            End If
        ElseIf VIPTeleport_Install.Text = Button_Deinstall Then 'Wenn der Button "Deinstallieren" ist dann müssen wir es löschen
            Dim myHead_Folder As String()
            Dim myFoundFolder As String
            Try
                myHead_Folder = GetDirectories(WoW_Addon_Pfad, "VIPTeleport*")
                For Each myFoundFolder In myHead_Folder
                    Delete(myFoundFolder, True)
                Next myFoundFolder
                Main.NotifyIcon1.ShowBalloonTip(50000, "WoW Launcher", "Deinstallation Abgeschlossen", ToolTipIcon.Info)
            Catch ex As Exception
                Main.NotifyIcon1.BalloonTipText = "Fehler beim Löschen" & vbCrLf & "Fehler: " & ex.Message
                Main.NotifyIcon1.BalloonTipIcon = ToolTipIcon.Error
                Main.NotifyIcon1.ShowBalloonTip(100000)
            End Try
            Check_Folder() 'Überprüft alle Ordner und stellt die Variablen für die Buttons um.
        End If
    End Sub
#End Region
#Region "Recount"
    Private Sub Recount_Install_Click(sender As Object, e As EventArgs) Handles Recount_Install.Click
        If Recount_Install.Text = Button_Install Then 'Wenn der Button "Installieren" ist dann ist ein Download fällig
            If Download_Running() Then Exit Sub
            Me.Text = "Download wird gestartet..." 'Ändert die Form beschriftung(WICHTIG ist am ende das sie wider Addons heißt)
            myWebClient.DownloadFileAsync(New Uri(Recount_DL), DL_File) 'Wir laden uns die Datei
            Orgin_MD5 = Recount_MD5
        ElseIf Recount_Install.Text = Button_Deinstall Then 'Wenn der Button "Deinstallieren" ist dann müssen wir es löschen
            Dim myHead_Folder As String()
            Dim myFoundFolder As String
            Try
                myHead_Folder = GetDirectories(WoW_Addon_Pfad, "Recount*")
                For Each myFoundFolder In myHead_Folder
                    Delete(myFoundFolder, True)
                Next myFoundFolder
                Main.NotifyIcon1.ShowBalloonTip(50000, "WoW Launcher", "Deinstallation Abgeschlossen", ToolTipIcon.Info)
            Catch ex As Exception
                Main.NotifyIcon1.BalloonTipText = "Fehler beim Löschen" & vbCrLf & "Fehler: " & ex.Message
                Main.NotifyIcon1.BalloonTipIcon = ToolTipIcon.Error
                Main.NotifyIcon1.ShowBalloonTip(100000)
            End Try
            Check_Folder() 'Überprüft alle Ordner und stellt die Variablen für die Buttons um.
        End If
    End Sub
#End Region
#Region "Bagnon"
    Private Sub Bagnon_Install_Click(sender As Object, e As EventArgs) Handles Bagnon_Install.Click
        If Bagnon_Install.Text = Button_Install Then 'Wenn der Button "Installieren" ist dann ist ein Download fällig
            If Download_Running() Then Exit Sub
            Me.Text = "Download wird gestartet..." 'Ändert die Form beschriftung(WICHTIG ist am ende das sie wider Addons heißt)
            myWebClient.DownloadFileAsync(New Uri(Bagnon_DL), DL_File) 'Wir laden uns die Datei
            Orgin_MD5 = Bagnon_MD5
        ElseIf Bagnon_Install.Text = Button_Deinstall Then 'Wenn der Button "Deinstallieren" ist dann müssen wir es löschen
            Dim myHead_Folder As String()
            Dim myFoundFolder As String
            Try
                myHead_Folder = GetDirectories(WoW_Addon_Pfad, "Bagnon*")
                For Each myFoundFolder In myHead_Folder
                    Delete(myFoundFolder, True)
                Next myFoundFolder
                Main.NotifyIcon1.ShowBalloonTip(50000, "WoW Launcher", "Deinstallation Abgeschlossen", ToolTipIcon.Info)
            Catch ex As Exception
                Main.NotifyIcon1.BalloonTipText = "Fehler beim Löschen" & vbCrLf & "Fehler: " & ex.Message
                Main.NotifyIcon1.BalloonTipIcon = ToolTipIcon.Error
                Main.NotifyIcon1.ShowBalloonTip(100000)
            End Try
            Check_Folder() 'Überprüft alle Ordner und stellt die Variablen für die Buttons um.
        End If
    End Sub
#End Region
#Region "Quartz"
    Private Sub Quartz_Install_Click(sender As Object, e As EventArgs) Handles Quartz_Install.Click
        If Quartz_Install.Text = Button_Install Then 'Wenn der Button "Installieren" ist dann ist ein Download fällig
            If Download_Running() Then Exit Sub
            Me.Text = "Download wird gestartet..." 'Ändert die Form beschriftung(WICHTIG ist am ende das sie wider Addons heißt)
            myWebClient.DownloadFileAsync(New Uri(Quartz_DL), DL_File) 'Wir laden uns die Datei
            Orgin_MD5 = Quartz_MD5
        ElseIf Quartz_Install.Text = Button_Deinstall Then 'Wenn der Button "Deinstallieren" ist dann müssen wir es löschen
            Dim myHead_Folder As String()
            Dim myFoundFolder As String
            Try
                myHead_Folder = GetDirectories(WoW_Addon_Pfad, "Quartz*")
                For Each myFoundFolder In myHead_Folder
                    Delete(myFoundFolder, True)
                Next myFoundFolder
                Main.NotifyIcon1.ShowBalloonTip(50000, "WoW Launcher", "Deinstallation Abgeschlossen", ToolTipIcon.Info)
            Catch ex As Exception
                Main.NotifyIcon1.BalloonTipText = "Fehler beim Löschen" & vbCrLf & "Fehler: " & ex.Message
                Main.NotifyIcon1.BalloonTipIcon = ToolTipIcon.Error
                Main.NotifyIcon1.ShowBalloonTip(100000)
            End Try
            Check_Folder() 'Überprüft alle Ordner und stellt die Variablen für die Buttons um.
        End If
    End Sub
#End Region
#End Region

#Region "Downloader"
    ''' <summary>
    ''' True while myWebClient still loads an add-on, which it does one at a time; the click waits for it.
    ''' </summary>
    Private Function Download_Running() As Boolean
        If myWebClient.IsBusy Then Main.NotifyIcon1.ShowBalloonTip(100000, "WoW Launcher", "Es läuft noch ein Download", ToolTipIcon.Info)
        Return myWebClient.IsBusy
    End Function
    ''' <summary>
    ''' Runs when ClassUnzip reports the end of unpacking. Check_Folder comes first, so the buttons
    ''' show the new state even if deleting the archive throws.
    ''' </summary>
    Private Sub Unziped()
        Check_Folder()
        ' File.Delete does not throw when the file is already gone. It throws only when the file
        ' is in use or access is denied.
        File.Delete(DL_File) 'Löscht die Datei welche den Download enthält wir nicht mehr brauchen
        ProgressBar1.Value = 0 'Fortschrittsbalken wird wieder auf 0 gestellt
        Label1.Text = "" 'Dateiname im Label wird entfernt
    End Sub
    Private Sub Do_Unzip()
        Dim md5s As String = MD5FileHash(DL_File)
        ' This is a plain string comparison, so MD5FileHash and the stored _MD5 values must agree
        ' in letter case and format. The same hash written in upper case never equals its
        ' lower-case form.
        If md5s = Orgin_MD5 Then
            ' Path.Combine returns WoW_Addon_Pfad unchanged when it is an absolute path. Only a
            ' relative value is placed under the folder of DL_File. For example, "C:\Temp"
            ' combined with "D:\Games\Interface\AddOns" gives "D:\Games\Interface\AddOns".
            Dim newUnzip As New ClassUnzip(DL_File, Path.Combine(Path.GetDirectoryName(DL_File), WoW_Addon_Pfad))
            ' A new ClassUnzip is made for each install, so this handler is attached once per
            ' instance and does not pile up.
            AddHandler newUnzip.UnzipFinishd, AddressOf Unziped

            newUnzip.UnzipNow()
            ' This balloon appears as soon as UnzipNow returns. The cleanup in Unziped runs only
            ' when ClassUnzip raises UnzipFinishd.
            Main.NotifyIcon1.ShowBalloonTip(100000, "WoW Launcher", "Installation Abgeschlossen", ToolTipIcon.Info)
        Else
            ' On a mismatch DL_File stays on disk, and the progress bar and size text keep their
            ' last values. The next install downloads to the same DL_File.
            Main.NotifyIcon1.BalloonTipText = "Die Datei muss neu geladen werden." & vbCrLf & "Die MD5 Summe stimmte nicht überein" & vbCrLf & "Die Richtige lautet" & vbCrLf & Orgin_MD5 & vbCrLf & "Ihre ist" & vbCrLf & md5s
            Main.NotifyIcon1.BalloonTipIcon = ToolTipIcon.Error
            Main.NotifyIcon1.ShowBalloonTip(50000)
        End If
    End Sub
    ''' <summary>
    ''' Raised on the UI thread, so the title, bar and label can be set directly.
    ''' </summary>
    Private Sub myWebClient_DownloadProgressChanged(ByVal sender As Object, ByVal e As DownloadProgressChangedEventArgs) Handles myWebClient.DownloadProgressChanged
        ' The title keeps the percentage until DownloadFileCompleted sets it back to "Addons".
        Me.Text = e.ProgressPercentage & " %" 'Ändert die Form beschriftung(WICHTIG ist am ende das sie wider Addons heißt)
        ' ProgressPercentage runs from 0 to 100. This matches the bar's default Minimum and
        ' Maximum, which the designer leaves unset.
        ProgressBar1.Value = e.ProgressPercentage 'Progressbar ändern
        ' Bytes are divided by 1024 and shown with at most two decimals. For example, 1536 of
        ' 524288 bytes reads "1.5 KB von 512 KB geladen", or "1,5" under a German culture. When
        ' the server sends no length, TotalBytesToReceive is -1 and ProgressPercentage stays 0.
        Label1.Text = (e.BytesReceived / 1024).ToString("0.##") + " KB von " + (e.TotalBytesToReceive / 1024).ToString("0.##") + " KB geladen"

    End Sub

    ''' <summary>
    ''' Raised on the UI thread, so the form and Main.NotifyIcon1 can be used directly.
    ''' </summary>
    Private Sub DownloadFileCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles myWebClient.DownloadFileCompleted
        myWebClient.Dispose()
        Me.Text = "Addons" 'Form beschriftung ändern
        ' After a failed download the error is shown; otherwise the checksum decides in Do_Unzip.
        If e.Error Is Nothing Then
            Do_Unzip()
        Else
            Main.NotifyIcon1.BalloonTipText = "Fehler beim Download" & vbCrLf & "Fehler: " & e.Error.Message
            Main.NotifyIcon1.BalloonTipIcon = ToolTipIcon.Error
            Main.NotifyIcon1.ShowBalloonTip(100000)
        End If
    End Sub
#End Region


End Class
