Imports System.IO
Imports System.Security.Cryptography
Imports System.Net
Imports System.ComponentModel


''' <summary>
''' Main window of a game launcher, built around a tray icon whose balloon tips carry every status
''' and error message. On load it reports an install ID to a web endpoint and checks both the
''' updater and the launcher against server version strings. A newer updater is downloaded in the
''' background, and DownloadFileCompleted swaps it in place of the old file, with Temp_Var carrying
''' the new version between the two methods. The play button rewrites the realmlist file and clears
''' the cache for the chosen game version before starting the client. Clicking an error balloon
''' copies its text to the clipboard.
''' </summary>
Public Class Main
    ''' <summary>
    ''' Declared WithEvents so that its DownloadFileCompleted event reaches the handler below; it is
    ''' used only for the updater download.
    ''' </summary>
    Dim WithEvents myWebClient As New WebClient
    Private DL As New WebClient

    ''' <summary>
    ''' Steps run in order: install ID, updater check, game-version setup, launcher check, TS3 list,
    ''' cache setting, then CheckList. A failed download only shows a balloon, so loading always
    ''' continues.
    ''' </summary>
    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        NotifyIcon1.BalloonTipTitle = "WoW Launcher"
        NotifyIcon1.ContextMenuStrip = ContextMenuStrip1

        ' A Reg_Error value stands for a missing registry entry and is replaced by a base version,
        ' so the Version comparison below has a parseable string.
        If Updater_Version = Reg_Error Then
            Updater_Version = "1.0.0.0"
        End If

        ' An empty ID is mapped to Reg_Error, so both cases go through the branch that creates a
        ' new ID.
        If Install_ID = "" Then Install_ID = Reg_Error
        Dim responseString As String
        If Install_ID = Reg_Error Then
            Dim Max As Integer = 9999
            Dim Min As Integer = 1
            Dim Number As String
            ' The ID seed is a random number from 1 to 9999 joined with the current time text. For
            ' example, Rnd = 0.5 gives Int(9999 * 0.5) + 1 = 5000, and the string is "5000"
            ' followed by the date, which MD5StringHash then turns into the ID.
            Number = CInt(Int(((Max - Min) + 1) * Rnd())) + Min & Now
            Install_ID = MD5StringHash(Number)
            Try
                ' Sends the ID and the Check_Folder result as query parameters, and shows the
                ' server's reply text as an info balloon.
                responseString = Client.DownloadString("http://launcher.example/launcher.php?ID=" & Install_ID & "&addon=" & Check_Folder())
                NotifyIcon1.BalloonTipText = responseString
                NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
                NotifyIcon1.ShowBalloonTip(100000)

            Catch ex As Exception
                NotifyIcon1.BalloonTipText = ("Fehler beim Verbindungsaufbau" & vbNewLine & "Fehler: " & ex.Message)
                NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Error
                NotifyIcon1.ShowBalloonTip(100000)
            End Try
            ' The new ID is written only in this branch, after the request, whether or not the
            ' request succeeded.
            RegWrite(Save_Pfad & "\", Install_ID, "REG_SZ")
        Else
            Try
                responseString = Client.DownloadString("http://launcher.example/launcher.php?ID=" & Install_ID & "&addon=" & Check_Folder())
                NotifyIcon1.BalloonTipText = responseString
                NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
                NotifyIcon1.ShowBalloonTip(100000)
            Catch ex As Exception
                NotifyIcon1.BalloonTipText = ("Fehler beim Verbindungsaufbau" & vbNewLine & "Fehler: " & ex.Message)
                NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Error
                NotifyIcon1.ShowBalloonTip(100000)
            End Try

        End If

        ' Starting from the local version means a failed download leaves the two versions equal,
        ' so no update starts.
        Dim Updatever As String = Updater_Version
        Try
            Updatever = Client.DownloadString(Updater_SVersion)
        Catch ex As Exception
            NotifyIcon1.BalloonTipText = ("Fehler beim Verbindungsaufbau" & vbNewLine & "Fehler: " & ex.Message)
            NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Error
            NotifyIcon1.ShowBalloonTip(100000)
        End Try

        If New Version(Updatever) > New Version(Updater_Version) Then
            DL_File = InstallPath + ("\Updater.exe.new")
            ' Saves to Updater.exe.new and not over the old file, so the old one keeps working
            ' until the completion handler replaces it.
            myWebClient.DownloadFileAsync(New Uri(Updater_DL_URL), DL_File)
            ' Keeps the server version so the completion handler can store it once the swap
            ' succeeds.
            Temp_Var = Updatever
        End If

        ' All three addon buttons start hidden; Check_Game_Ver runs right after.
        Button_TBC_Addons.Visible = False
        Button_Addon.Visible = False
        Button_CATA_Addons.Visible = False

        ' Setting SelectedIndex here can raise SelectedIndexChanged before Check_Game_Ver runs.
        ComboBox1.SelectedIndex = My.Settings.GameVer_Index
        Check_Game_Ver()

        Try
            sVersion = Client.DownloadString(Versions_URL)
        Catch ex As Exception
            NotifyIcon1.BalloonTipText = ("Fehler beim Verbindungsaufbau" & vbNewLine & "Fehler: " & ex.Message)
            NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Error
            NotifyIcon1.ShowBalloonTip(100000)
            ' Falling back to the local version makes the comparison below false, which hides the
            ' update button.
            sVersion = lVersion
        End Try

        If New Version(sVersion) > New Version(lVersion) Then
            Update_Button.Enabled = True
            Update_Button.Text = "Update verfügbar"
        Else
            Update_Button.Enabled = False
            Update_Button.Visible = False
        End If

        ' Skips duplicates already in TS3_Items before binding, so the list never shows the same
        ' server twice.
        For Each Item In My.Settings.TS3_Server_List
            If TS3_Items.Contains(Item) = False Then
                TS3_Items.Add(Item)
            End If
        Next
        TS3_Combo2.DataSource = TS3_Items

        TS3_Combo2.SelectedIndex = My.Settings.Ts3_Index
        ' A missing cache setting defaults to False, and the settings form's checkbox is set to
        ' match.
        If Auto_Cache = Reg_Error Then
            Auto_Cache = CStr(False)
            Einstellung.CheckBox_Cache.Checked = False
        End If

        CheckList()
    End Sub


    Private Sub Button_Settings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Setting.Click
        Me.Hide()
        Einstellung.Show()
    End Sub

    ''' <summary>
    ''' For each game version, the client starts only if the detected client version matches that
    ''' exact text, including its spaces.
    ''' </summary>
    Private Sub Button_WoWRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_WoWRun.Click
        If Patch_Ver = "WotLK" Then
            If WoW_Version = "3. 3. 5. 12340" Then
                ' The file is rewritten only when it lacks the realm. The old file is first copied
                ' to realmlist_Old_N, where N grows with each rewrite, so earlier backups are
                ' kept.
                If Realmlist_Read.Contains(Realm_Data) = False Then
                    Try
                        My.Settings.RealmList_Count += 1
                        File.Copy(Realmlist, WoW_Pfad & "\Data\" & WoW_Lang & "\realmlist_Old_" & My.Settings.RealmList_Count & ".wtf", True)
                        File.Delete(Realmlist)
                        Dim sw As StreamWriter = File.CreateText(Realmlist)
                        sw.WriteLine("set realmlist " & Realm_Data)
                        sw.WriteLine("set patchlist 203.0.113.2")
                        sw.WriteLine("set portal eu")
                        sw.Flush()
                        sw.Close()
                    Catch ex As Exception
                        NotifyIcon1.BalloonTipText = ("Fehler beim ändern der Realmlist" & vbNewLine & "Fehler: " & ex.Message)
                        NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Error
                        NotifyIcon1.ShowBalloonTip(100000)
                    End Try
                End If
                ' Only the WDB folder is removed for this version, and only when the cache setting
                ' is on.
                If Auto_Cache = True Then
                    Try
                        Directory.Delete(WoW_Pfad & "\Cache\WDB", True)
                    Catch ex As Exception
                        NotifyIcon1.BalloonTipText = ("Fehler beim löschen des Cache" & vbNewLine & "Fehler: " & ex.Message)
                        NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Error
                        NotifyIcon1.ShowBalloonTip(100000)
                    End Try
                ElseIf Auto_Cache = False Then
                    NotifyIcon1.ShowBalloonTip(100000, "WoW Launcher", "Der Cache wurde nicht geleert", System.Windows.Forms.ToolTipIcon.Info)
                End If
                ' Reached even when the realmlist rewrite failed, so the client may start with the
                ' old realm.
                Process.Start(WoW_Full_Pfad)
            Else
                NotifyIcon1.ShowBalloonTip(100000, "WoW Launcher", "Sie haben die falsche WoW Version, Der Launcher ist auf 3. 3. 5. 12340 Eingestellt", System.Windows.Forms.ToolTipIcon.Info)
            End If
        ElseIf Patch_Ver = "Cataclysm" Then
            If WoW_Version = "4. 0. 6. 13623" Then
                If Realmlist_Read.Contains(Cata_Realm_Data) = False Then
                    Try
                        My.Settings.RealmList_Count += 1
                        File.Copy(Realmlist, Cata_Pfad & "\Data\" & WoW_Lang & "\realmlist_Old_" & My.Settings.RealmList_Count & ".wtf", True)
                        File.Delete(Realmlist)
                        Dim sw As StreamWriter = File.CreateText(Realmlist)
                        sw.WriteLine("set realmlist " & Cata_Realm_Data)
                        sw.WriteLine("set patchlist 203.0.113.2")
                        sw.WriteLine("set portal eu")
                        sw.Flush()
                        sw.Close()
                    Catch ex As Exception
                        NotifyIcon1.BalloonTipText = ("Fehler beim ändern der Realmlist" & vbNewLine & "Fehler: " & ex.Message)
                        NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Error
                        NotifyIcon1.ShowBalloonTip(100000)
                    End Try
                End If
                ' Both folders sit in one Try, so if deleting WDB throws, ADB is left in place;
                ' the client still starts.
                Try
                    Directory.Delete(Cata_Pfad & "\Cache\WDB", True)
                    Directory.Delete(Cata_Pfad & "\Cache\ADB", True)
                Catch ex As Exception
                    NotifyIcon1.BalloonTipText = ("Fehler beim löschen des Cache" & vbNewLine & "Fehler: " & ex.Message)
                    NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Error
                    NotifyIcon1.ShowBalloonTip(100000)
                End Try
                Process.Start(Cata_Full_Pfad)
            Else
                NotifyIcon1.ShowBalloonTip(100000, "WoW Launcher", "Sie haben die falsche WoW Version, Der Launcher ist auf 4.0.6. 13623 Eingestellt", System.Windows.Forms.ToolTipIcon.Info)
            End If
        ElseIf Patch_Ver = "TBC" Then
            NotifyIcon1.ShowBalloonTip(100000, "WoW Launcher", "The Burning Crusade ist noch nicht Implimentiert", System.Windows.Forms.ToolTipIcon.Error)
        End If
    End Sub

    Private Sub Button_Addon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Addon.Click
        Me.Hide()
        Addons.Show()
    End Sub

    Private Sub Button_TBC_Addons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_TBC_Addons.Click
        NotifyIcon1.ShowBalloonTip(100000, "WoW Launcher", "noch keine Addons Vorhanden", System.Windows.Forms.ToolTipIcon.Info)
    End Sub

    Private Sub Button_CATA_Addons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_CATA_Addons.Click
        NotifyIcon1.ShowBalloonTip(100000, "WoW Launcher", "noch keine Addons Vorhanden", System.Windows.Forms.ToolTipIcon.Info)
    End Sub

    ''' <summary>
    ''' Closing the form here lets FormClosing dispose the tray icon while the separate updater
    ''' process runs.
    ''' </summary>
    Private Sub Update_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Update_Button.Click
        Dim Updater_Path As String
        Updater_Path = InstallPath & "\Updater.exe"
        Process.Start(Updater_Path)
        Me.Close()
    End Sub

    Private Sub TS3_Run_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TS3_Run.Click
        ' Limit 2 splits "host:9987" into "host" and "9987". Text with no colon gives one element,
        ' so TS3Server(1) throws inside the Try and shows an error balloon.
        Dim TS3Server As String() = Split(TS3_Combo2.Text, ":", 2)
        Try
            Process.Start("ts3server://" + TS3Server(0) + "?port=" + TS3Server(1))
        Catch ex As Exception
            NotifyIcon1.BalloonTipText = ("Fehler beim Starten von Teamspeak" & vbNewLine & "Fehler: " & ex.Message)
            NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Error
            NotifyIcon1.ShowBalloonTip(100000)
        End Try
        ' The selected index is saved whether or not the start succeeded.
        My.Settings.Ts3_Index = TS3_Combo2.SelectedIndex
        My.Settings.Save()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Clears the realm entries before Check_Game_Ver and CheckList run for the newly selected
        ' version.
        Realm_Items.Clear()
        Check_Game_Ver()
        CheckList()
        My.Settings.GameVer_Index = ComboBox1.SelectedIndex
    End Sub
    ''' <summary>
    ''' Runs when the updater download started in Main_Load has finished. A download error leaves
    ''' the old Updater.exe and the stored version untouched.
    ''' </summary>
    Private Sub DownloadFileCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles myWebClient.DownloadFileCompleted
        myWebClient.Dispose()
        If e.Error IsNot Nothing Then
            NotifyIcon1.BalloonTipText = ("Fehler beim Download" & vbNewLine & "Fehler: " & e.Error.Message)
            NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Error
            NotifyIcon1.ShowBalloonTip(100000)
            Exit Sub
        End If
        Dim New_Updater_Path As String = InstallPath + "\Updater.exe.new"
        Dim Updater_Path As String = InstallPath + "\Updater.exe"
        Try
            ' The old file is deleted first because File.Move fails when the target already
            ' exists.
            File.Delete(Updater_Path)
            File.Move(New_Updater_Path, Updater_Path) ' Umbenennen
            ' The new version is recorded only after the file swap succeeds, so a failed swap
            ' leads to another download on the next start.
            RegWrite(Save_Pfad + "\Updater_Version", Temp_Var, "REG_SZ")
            Temp_Var = ""
        Catch ex As Exception
            NotifyIcon1.BalloonTipText = ("Fehler beim Löschen" & vbNewLine & "Fehler: " & ex.Message)
            NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Error
            NotifyIcon1.ShowBalloonTip(100000)
        End Try
    End Sub

    Private Sub CacheLeerenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CacheLeerenToolStripMenuItem.Click
        Try
            Directory.Delete(WoW_Pfad & "\Cache\WDB", True)
        Catch ex As Exception
            NotifyIcon1.BalloonTipText = ("Fehler beim löschen des Cache" & vbNewLine & "Fehler: " & ex.Message)
            NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Error
            NotifyIcon1.ShowBalloonTip(100000)
        End Try
    End Sub

    ''' <summary>
    ''' Application.Exit still raises FormClosing, so the tray icon is disposed on this path too.
    ''' </summary>
    Private Sub BeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeendenToolStripMenuItem.Click
        Application.Exit()
    End Sub

    Private Sub Main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Under Mono a tray icon left to its finalizer at exit ends the run in a fatal error.
        NotifyIcon1.Dispose()
    End Sub
    ''' <summary>
    ''' Only error balloons are copied to the clipboard. The icon's Visible is toggled before a
    ''' confirmation balloon replaces the clicked one.
    ''' </summary>
    Sub NotifyIcon1_BalloonTipClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotifyIcon1.BalloonTipClicked
        Dim Errored As Boolean = False
        If NotifyIcon1.BalloonTipIcon = ToolTipIcon.Error Then
            My.Computer.Clipboard.SetText(NotifyIcon1.BalloonTipText)
            Errored = True
        End If
        NotifyIcon1.Visible = False
        NotifyIcon1.Visible = True
        If Errored = True Then
            NotifyIcon1.BalloonTipText = "Der Fehler wurde in die Zwischenablage Kopiert" + vbNewLine + "Bitte posten sie den Fehler im Renbetra Forum"
            NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
            NotifyIcon1.ShowBalloonTip(100000)
            Errored = False
        End If
    End Sub

End Class
