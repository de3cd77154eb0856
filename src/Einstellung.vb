''' <summary>
''' A settings window in which the user picks a realm and a TS3 server, sets the game path by
''' dropping files, adds new realm or server entries, and saves the result to the registry and
''' My.Settings. Every branch is chosen by the shared Patch_Ver string: "WotLK", "TBC" or
''' "Cataclysm". Einstellung_Load fills the shared Realm_Items and TS3_Items lists from the settings
''' collections and binds them to the combo boxes. Save_Button_Click writes the values under the key
''' for that patch and closes the form, which removes the hint from TextBox2, runs CheckList and
''' shows Main again.
''' </summary>
Public Class Einstellung

#Region "Sub Form Closed"
    Private Sub Einstellung_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The next window's TextBox2 gets the hint and its handlers again.
        DefaultTextHandler.Remove(TextBox2)
        ' CheckList runs before Main is shown, whether the form was closed by Save or by the
        ' window's own close box.
        CheckList()
        Main.Show()
    End Sub
#End Region

#Region "Set Elements"
    Private Sub Einstellung_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' Main_Load leaves Auto_Cache as "True" or "False".
        CheckBox_Cache.Checked = Auto_Cache
        ' Any other Patch_Ver value leaves the realm combo unbound and ListBox1 empty. The TBC
        ' branch shows no path in ListBox1.
        Select Case Patch_Ver
            Case "WotLK"
                For Each Realm As String In My.Settings.Realmlist
                    ' Realm_Items is not cleared here, so entries from an earlier opening stay and
                    ' only strings not yet in the list are appended.
                    If Not Realm_Items.Contains(Realm) Then
                        Realm_Items.Add(Realm)
                    End If
                Next
                Realm_Combo.DataSource = Realm_Items
                ' A stored -1 clears the selection instead of picking an item.
                Realm_Combo.SelectedIndex = My.Settings.Combo_Index
                ListBox1.Items.Add(WoW_Full_Pfad)
            Case "TBC"
                For Each Realm As String In My.Settings.TBC_Realmlist
                    If Not Realm_Items.Contains(Realm) Then
                        Realm_Items.Add(Realm)
                    End If
                Next
                Realm_Combo.DataSource = Realm_Items
                Realm_Combo.SelectedIndex = My.Settings.TBC_Realmlist_Count
            Case "Cataclysm"
                For Each Realm As String In My.Settings.Cata_Realmlist
                    If Not Realm_Items.Contains(Realm) Then
                        Realm_Items.Add(Realm)
                    End If
                Next
                Realm_Combo.DataSource = Realm_Items
                Realm_Combo.SelectedIndex = My.Settings.Cata_Realmlist_Count
                ListBox1.Items.Add(Cata_Full_Pfad)
        End Select

        ' The TS3 list and its index are shared by all three patch versions.
        For Each TS3 As String In My.Settings.TS3_Server_List
            If Not TS3_Items.Contains(TS3) Then
                TS3_Items.Add(TS3)
            End If
        Next
        TS3_Combo.DataSource = TS3_Items
        TS3_Combo.SelectedIndex = My.Settings.Ts3_Index


        ' This pairs with the Remove in Einstellung_FormClosed. Msg_Text is the hint text that
        ' both Add buttons treat as no input.
        DefaultTextHandler.Add(TextBox2, Msg_Text)
    End Sub
#End Region

#Region "ListBox DragDrop & Co."
    Private Sub ListBox1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListBox1.DragEnter
        ' Only file lists get an effect, so other dragged data keeps the None effect and never
        ' reaches ListBox1_DragDrop.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        End If
    End Sub
    Private Sub ListBox1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListBox1.DragDrop
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim i As Integer
            Dim Data As String() = e.Data.GetData(DataFormats.FileDrop)
            ' Every dropped path is listed, but the path variable is overwritten on each pass.
            ' Dropping a.exe and then b.exe in one drag leaves b.exe as the path that Save uses.
            ' Under TBC only the list changes.
            For i = 0 To Data.Length - 1
                ListBox1.Items.Add(Data(i))
                If Patch_Ver = "WotLK" Then
                    WoW_Full_Pfad = Data(i)
                ElseIf Patch_Ver = "Cataclysm" Then
                    Cata_Full_Pfad = Data(i)
                ElseIf Patch_Ver = "TBC" Then
                End If
            Next
        End If
    End Sub
#End Region

#Region "Save Button"
    Private Sub Save_Button_Click(sender As System.Object, e As System.EventArgs) Handles Save_Button.Click
        If Patch_Ver = "WotLK" Then
            ' The file name and folder both come from the full path. For C:\Games\WoW\Wow.exe, EXE
            ' becomes Wow.exe, Pfad becomes C:\Games\WoW, and Addon becomes
            ' C:\Games\WoW\Interface\AddOns.
            WoW_Exe = IO.Path.GetFileName(WoW_Full_Pfad)
            WoW_Pfad = IO.Path.GetDirectoryName(WoW_Full_Pfad)
            WoW_Addon_Pfad = WoW_Pfad + "\Interface\AddOns"
            ' Text is read rather than SelectedItem, so a realm typed into the box is stored even
            ' if it is not in the list.
            Realm_Data = Realm_Combo.Text
            TS3_Data = TS3_Combo.Text

            ' Each value goes under Save_Pfad as a REG_SZ string, one name per field.
            Call RegWrite(Save_Pfad + "\Realm_Data", Realm_Data, "REG_SZ")
            Call RegWrite(Save_Pfad + "\TS3_Data", TS3_Data, "REG_SZ")
            Call RegWrite(Save_Pfad + "\Full_Pfad", WoW_Full_Pfad, "REG_SZ")
            Call RegWrite(Save_Pfad + "\EXE", WoW_Exe, "REG_SZ")
            Call RegWrite(Save_Pfad + "\Pfad", WoW_Pfad, "REG_SZ")
            Call RegWrite(Save_Pfad + "\Addon", WoW_Addon_Pfad, "REG_SZ")
            ' CStr of a Boolean gives "True" or "False", the same form Einstellung_Load assigns
            ' back to the checkbox.
            Auto_Cache = CStr(CheckBox_Cache.Checked)
            Call RegWrite(Save_Pfad + "\Cache", Auto_Cache, "REG_SZ")

            ' The index is -1 when the box text matches no item. Einstellung_Load accepts -1 when it
            ' restores it.
            My.Settings.Combo_Index = Realm_Combo.SelectedIndex
            My.Settings.Ts3_Index = TS3_Combo.SelectedIndex
        ElseIf Patch_Ver = "TBC" Then
            ' For TBC only the Pfad value is written, with the fixed text Test. No realm, TS3 or
            ' index is stored.
            Call RegWrite(TBC_Save_Pfad + "\Pfad", "Test", "REG_SZ")
        ElseIf Patch_Ver = "Cataclysm" Then
            ' This mirrors the WotLK branch under Cata_Save_Pfad, without the cache entry.
            Cata_Exe = IO.Path.GetFileName(Cata_Full_Pfad)
            Cata_Pfad = IO.Path.GetDirectoryName(Cata_Full_Pfad)
            Cata_Addon_Pfad = Cata_Pfad + "\Interface\AddOns"
            Cata_Realm_Data = Realm_Combo.Text
            TS3_Data = TS3_Combo.Text

            Call RegWrite(Cata_Save_Pfad + "\Realm_Data", Cata_Realm_Data, "REG_SZ")
            Call RegWrite(Cata_Save_Pfad + "\TS3_Data", TS3_Data, "REG_SZ")
            Call RegWrite(Cata_Save_Pfad + "\Full_Pfad", Cata_Full_Pfad, "REG_SZ")
            Call RegWrite(Cata_Save_Pfad + "\EXE", Cata_Exe, "REG_SZ")
            Call RegWrite(Cata_Save_Pfad + "\Pfad", Cata_Pfad, "REG_SZ")
            Call RegWrite(Cata_Save_Pfad + "\Addon", Cata_Addon_Pfad, "REG_SZ")

            ' Cata_Realmlist_Count receives the selected index, which Einstellung_Load hands
            ' straight back to SelectedIndex.
            My.Settings.Cata_Realmlist_Count = Realm_Combo.SelectedIndex
            My.Settings.Ts3_Index = TS3_Combo.SelectedIndex
        End If
        ' Settings are saved for every patch version. Close then raises FormClosed, which returns
        ' to Main.
        My.Settings.Save()
        Me.Close()
    End Sub
#End Region

#Region "Realm und TS3 hinzufügen Button"
    Private Sub Realm_Add_Click(sender As System.Object, e As System.EventArgs) Handles Realm_Add.Click
        ' While the box still shows the hint, the click does nothing and shows no balloon.
        If TextBox2.Text <> Msg_Text Then
            If Patch_Ver = "WotLK" Then
                ' The match is exact and case-sensitive, so "Realm" and "realm" count as different
                ' entries.
                If Realm_Items.Contains(TextBox2.Text) Then
                    Main.NotifyIcon1.ShowBalloonTip(100000, "WoW Launcher", "Der Server ist schon gespeichert", ToolTipIcon.Error)
                Else
                    ' A whitespace-only entry is rejected, but text that passes is stored
                    ' untrimmed, so leading or trailing spaces stay part of the entry.
                    If Len(Trim(TextBox2.Text)) <> 0 Then
                        Realm_Items.Add(TextBox2.Text)
                        ' AddRange appends all of Realm_Items, not only the new entry. The
                        ' Contains check in Einstellung_Load keeps the repeats out of the box.
                        My.Settings.Realmlist.AddRange(Realm_Items.ToArray)
                        My.Settings.Save()
                        Main.NotifyIcon1.ShowBalloonTip(100000, "WoW Launcher", "Der Server wurde gespeichert", ToolTipIcon.Info)
                    Else
                        Main.NotifyIcon1.ShowBalloonTip(100000, "WoW Launcher", "Keine Realm eingetragen ""Auch Leerzeichen sind keine Realm""", ToolTipIcon.Error)
                    End If
                End If
            ElseIf Patch_Ver = "TBC" Then
                If Realm_Items.Contains(TextBox2.Text) Then
                    Main.NotifyIcon1.ShowBalloonTip(100000, "WoW Launcher", "Der Server ist schon gespeichert", ToolTipIcon.Error)
                Else
                    If Len(Trim(TextBox2.Text)) <> 0 Then
                        Realm_Items.Add(TextBox2.Text)
                        ' Same pattern as the WotLK branch: the whole list is appended to
                        ' TBC_Realmlist.
                        My.Settings.TBC_Realmlist.AddRange(Realm_Items.ToArray)
                        My.Settings.Save()
                        Main.NotifyIcon1.ShowBalloonTip(100000, "WoW Launcher", "Der Server wurde gespeichert", ToolTipIcon.Info)
                    Else
                        Main.NotifyIcon1.ShowBalloonTip(100000, "WoW Launcher", "Keine Realm eingetragen ""Auch Leerzeichen sind keine Realm""", ToolTipIcon.Error)
                    End If
                End If
            ElseIf Patch_Ver = "Cataclysm" Then
                If Realm_Items.Contains(TextBox2.Text) Then
                    Main.NotifyIcon1.ShowBalloonTip(100000, "WoW Launcher", "Der Server ist schon gespeichert", ToolTipIcon.Error)
                Else
                    If Len(Trim(TextBox2.Text)) <> 0 Then
                        Realm_Items.Add(TextBox2.Text)
                        ' The whole list is appended to Cata_Realmlist as well, and
                        ' Einstellung_Load filters the repeats.
                        My.Settings.Cata_Realmlist.AddRange(Realm_Items.ToArray)
                        My.Settings.Save()
                        Main.NotifyIcon1.ShowBalloonTip(100000, "WoW Launcher", "Der Server wurde gespeichert", ToolTipIcon.Info)
                    Else
                        Main.NotifyIcon1.ShowBalloonTip(100000, "WoW Launcher", "Keine Realm eingetragen ""Auch Leerzeichen sind keine Realm""", ToolTipIcon.Error)
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' TS3 servers are added independently of Patch_Ver, and all three patch versions share them.
    ''' </summary>
    Private Sub TS3_Add_Click(sender As System.Object, e As System.EventArgs) Handles TS3_Add.Click
        If TextBox2.Text <> Msg_Text Then
            If TS3_Items.Contains(TextBox2.Text) Then
                Main.NotifyIcon1.ShowBalloonTip(100000, "WoW Launcher", "Der Server ist schon gespeichert", ToolTipIcon.Error)
            Else
                If Len(Trim(TextBox2.Text)) <> 0 Then
                    TS3_Items.Add(TextBox2.Text)
                    ' As with realms, the entire TS3_Items list is appended each time. The
                    ' Contains filter in Einstellung_Load removes the repeats.
                    My.Settings.TS3_Server_List.AddRange(TS3_Items.ToArray)
                    My.Settings.Save()
                    Main.NotifyIcon1.ShowBalloonTip(100000, "WoW Launcher", "Der Server wurde gespeichert", ToolTipIcon.Info)
                Else
                    Main.NotifyIcon1.ShowBalloonTip(100000, "WoW Launcher", "Keine Server eingetragen ""Auch Leerzeichen ist kein Server""", ToolTipIcon.Error)
                End If
            End If
        End If
    End Sub
#End Region

#Region "ListBox Doppeltklick und Textchange"
    Private Sub ListBox1_DoubleClick(sender As Object, e As System.EventArgs) Handles ListBox1.DoubleClick

        ' The list is replaced by the ChooseFolder result, but WoW_Full_Pfad and Cata_Full_Pfad
        ' keep their values, so Save still uses the path from loading or dropping.
        ListBox1.Items.Clear()
        ListBox1.Items.Add(ChooseFolder())
    End Sub

    Private Sub ListBox1_TextChanged(sender As Object, e As System.EventArgs) Handles ListBox1.TextChanged

    End Sub
#End Region
End Class
