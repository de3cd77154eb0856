Imports System.Security.Cryptography
Imports System.IO
Imports System.ComponentModel
Imports System.Net

''' <summary>
''' Holds the launcher's shared state and helpers. Module fields are filled from the current user's
''' registry branch on first use, through RegRead, which returns the Reg_Error text instead of
''' throwing. Check_Game_Ver reads the choice in Main's ComboBox1, swaps the background and addon
''' button, and records Patch_Ver; for two of the choices it also runs a checklist. That checklist
''' fills missing paths and defaults, reads the executable's file version and realmlist file, and
''' sets Patch_Ver_Check. CheckList later re-runs the checklist matching Patch_Ver and enables
''' Main's run button from that flag. Check_Folder and ChooseFolder update the Addons and
''' Einstellung forms, and the two MD5 helpers produce uppercase hex digests in the same form as the
''' stored _MD5 constants.
''' </summary>
Module Module1
    '### ConstVar ###
    Public Reg_Error As String = "Not Found"

    'Keys
    Public Save_Pfad As String = "HKCU\SOFTWARE\Renbetra Launcher"
    ''' <summary>
    ''' Subkeys hang under Save_Pfad, which must stay declared above them because module fields
    ''' initialize in declaration order; with the base still Nothing this would become just "\TBC".
    ''' </summary>
    Public TBC_Save_Pfad As String = Save_Pfad & "\TBC"
    Public Cata_Save_Pfad As String = Save_Pfad & "\Cata"

    'WOW Keys
    Public WoW_Pfad As String = RegRead(Save_Pfad & "\Pfad")
    ''' <summary>
    ''' Each of these reads happens once, when the module is first touched, and yields the literal
    ''' Reg_Error text for a missing value. Later code tests for that text, and the checklists
    ''' replace some of these fields in memory only.
    ''' </summary>
    Public WoW_Exe As String = RegRead(Save_Pfad & "\EXE")
    Public WoW_Full_Pfad As String = RegRead(Save_Pfad & "\Full_Pfad")
    Public WoW_Addon_Pfad As String = RegRead(Save_Pfad & "\Addon")
    Public Realm_Data As String = RegRead(Save_Pfad & "\Realm_Data")
    Public Auto_Cache As String = RegRead(Save_Pfad & "\Cache")

    'CATA Keys
    Public Cata_Pfad As String = RegRead(Cata_Save_Pfad & "\Pfad")
    Public Cata_Exe As String = RegRead(Cata_Save_Pfad & "\EXE")
    Public Cata_Full_Pfad As String = RegRead(Cata_Save_Pfad & "\Full_Pfad")
    Public Cata_Addon_Pfad As String = RegRead(Cata_Save_Pfad & "\Addon")
    Public Cata_Realm_Data As String = RegRead(Cata_Save_Pfad & "\Realm_Data")

    'TS3 Keys
    Public TS3_Data As String = RegRead(Save_Pfad & "\TS3_Data")

    'Launcher Keys
    Public InstallPath As String = RegRead(Save_Pfad & "\InstallPath")

    'TBC Keys
    Public WoW_TBC_Pfad As String = RegRead(TBC_Save_Pfad & "\Pfad")


    ' Updater
    Public Updater_Version As String = RegRead(Save_Pfad & "\Updater_Version")
    ''' <summary>
    ''' A path ending in a backslash makes the scripting host read the default, unnamed value of the
    ''' launcher key itself.
    ''' </summary>
    Public Install_ID As String = RegRead(Save_Pfad & "\")

    'Buttons
    Public Button_Install As String = "Installieren"
    Public Button_Deinstall As String = "Deinstallieren"


    'WebCLient
    Public lVersion As String = "2.0.4.5"
    ''' <summary>
    ''' One WebClient is created with the module and shared through this public field.
    ''' </summary>
    Public Client As New WebClient
    Public Versions_URL As String = "http://lanvovik.example/Keybinder/LauncherVB/Version.txt"


    'Detect Realms
    Public Realm_Items As New BindingList(Of String)
    Public Msg_Text As String = "Bitte Server/Realm eintragen"

    'Detect TS3 Server
    Public TS3_Items As New BindingList(Of String)


    'DL Addons
    Public Addon_DL_URL As String = "http://lanvovik.example/Keybinder/LauncherVB/addons/"

    'Updater
    Public Updater_DL_URL As String = "http://lanvovik.example/Keybinder/LauncherVB/Updater.exe"
    Public Updater_SVersion As String = "http://lanvovik.example/Keybinder/LauncherVB/UVersion.txt"

    Public sPath As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
    ''' <summary>
    ''' A single fixed path in the user's Documents folder (SpecialFolder.Personal), so anything
    ''' saved through this field lands on the same file name.
    ''' </summary>
    Public DL_File As String = sPath & "\Addon.zip"

    'FileInfo
    Public Info As FileVersionInfo

    ''' <summary>
    ''' Set by Check_Game_Ver to the chosen edition's text and read by CheckList to pick which
    ''' checklist to re-run; it stays Nothing until Check_Game_Ver has matched a choice.
    ''' </summary>
    Public Patch_Ver As String
    ''' <summary>
    ''' Declared as String but assigned Boolean values, so it holds "True" or "False"; CheckList
    ''' converts it back when enabling the run button.
    ''' </summary>
    Public Patch_Ver_Check As String
    Public WoW_Set_Pfad As String
    Public Cata_Set_Pfad As String
    Public sVersion As String
    Public Temp_Var As String

    ' MD5 Checksumm
    Public Orgin_MD5 As String

    ''' <summary>
    ''' Written by both WotLK_Checklist and Cata_Checklist, so after both have run it reflects
    ''' whichever ran last; ChooseFolder declares its own local of this name and leaves this field
    ''' alone.
    ''' </summary>
    Public WoW_Version As String
    ''' <summary>
    ''' Both checklists overwrite these two with the path and full text of the realmlist file of the
    ''' edition checked last.
    ''' </summary>
    Public Realmlist As String
    Public Realmlist_Read As String
    ''' <summary>
    ''' Set to enEN when that data folder exists, otherwise deDE, without checking that a deDE
    ''' folder exists.
    ''' </summary>
    Public WoW_Lang As String

    ''' <summary>
    ''' Uses a late-bound WScript.Shell. Any error, whether a missing value or a failure to create
    ''' the object, jumps to Err_Handler and returns Reg_Error, so callers cannot tell a missing
    ''' value from a stored value equal to that text.
    ''' </summary>
    Public Function RegRead(ByVal Path As String) As String
        On Error GoTo Err_Handler

        With CreateObject("WScript.Shell")
            Return .RegRead(Path)
        End With

        Exit Function
Err_Handler:
        Return Reg_Error
        Exit Function
    End Function

    ''' <summary>
    ''' Writes Value with the given registry type, REG_SZ unless told otherwise, and returns True.
    ''' Any error returns False instead of raising, so success is known only from the result.
    ''' </summary>
    Public Function RegWrite(ByVal Path As String, ByVal Value As String, Optional ByVal Typ As String = "REG_SZ") As Boolean
        On Error GoTo Err_Handler

        With CreateObject("WScript.Shell")
            .RegWrite(Path, Value, Typ)
            Return True
        End With

        Exit Function
Err_Handler:
        Return False
        Exit Function
    End Function

    ''' <summary>
    ''' Deletes a value, or a key when the path ends in a backslash; any error, such as a missing
    ''' entry, comes back as False.
    ''' </summary>
    Public Function RegDelete(ByVal Path As String) As Boolean
        On Error GoTo Err_Handler

        With CreateObject("WScript.Shell")
            .RegDelete(Path)
            Return True
        End With

        Exit Function
Err_Handler:
        Return False
        Exit Function
    End Function

    ''' <summary>
    ''' Streams the file through MD5 using an 8 KB buffer and shared read access, then turns the 16
    ''' hash bytes into text. Open or read failures are raised to the caller, since there is no
    ''' error handler here.
    ''' </summary>
    Function MD5FileHash(ByVal sFile As String) As String
        'To hash a file (sFile = filepath)

        Dim fs As FileStream 'Capture the stream of the incoming file 
        Dim bytHash() As Byte 'Will hold the file hash 
        Dim md5Prov As New MD5CryptoServiceProvider 'Create the provider 
        Dim strReturnString As String : strReturnString = "" 'Will hold the string result of byteHash 

        fs = New FileStream(sFile, FileMode.Open, FileAccess.Read, FileShare.Read, 8192) 'Open the incoming file 
        md5Prov.ComputeHash(fs)
        fs.Close()

        ' Hash holds the digest of the last ComputeHash call, the same bytes that call returned.
        bytHash = md5Prov.Hash

        ' BitConverter gives text such as "0A-FF-..."; removing the dashes leaves "0AFF..." as 32
        ' uppercase hex digits, the form of the _MD5 constants.
        strReturnString = Replace(BitConverter.ToString(bytHash), "-", "")

        Return strReturnString
    End Function

    ''' <summary>
    ''' Hashes the ASCII bytes of the string, so each non-ASCII character is first encoded as '?'
    ''' and different non-ASCII inputs can share a digest.
    ''' </summary>
    Public Function MD5StringHash(ByVal strString As String) As String

        Dim bytCodes() As Byte
        Dim bytHash() As Byte

        Dim md5Provider As New MD5CryptoServiceProvider
        Dim strReturnString As String = ""
        Dim i, iLen As Integer
        Dim s As String = ""

        bytCodes = System.Text.Encoding.ASCII.GetBytes(strString)

        bytHash = md5Provider.ComputeHash(bytCodes)

        For i = 0 To bytHash.Length - 1
            ' Hex drops leading zeros, so a byte of 10 gives "A"; the padding below turns it into
            ' "0A". This keeps each byte at two characters and the result at 32 uppercase digits,
            ' the same as MD5FileHash.
            s = Hex(bytHash(i))
            iLen = Len(s)

            If iLen = 1 Then
                s = "0" & s
            End If

            strReturnString = strReturnString & s
        Next

        Return (strReturnString)

    End Function

    ''' <summary>
    ''' Has no declared return type, so it returns an Object holding the number of addon folders
    ''' found, from 0 up to 25. Each block looks for one folder under WoW_Addon_Pfad, where
    ''' Directory.Exists answers False rather than throwing for a bad path.
    ''' </summary>
    Function Check_Folder()
        Dim Installed As Integer = 0

        'Pally
        If IO.Directory.Exists(WoW_Addon_Pfad & "\PallyPower") Then
            ' Checkbox and button text change together, so the button always offers the opposite
            ' of the current state: remove when the folder is there, install when it is not.
            Addons.PallyPower_Installed.Checked = True
            Addons.PallyPower_Install.Text = Button_Deinstall
            Installed += 1
        Else
            Addons.PallyPower_Installed.Checked = False
            Addons.PallyPower_Install.Text = Button_Install
        End If
        'Altoholic
        If IO.Directory.Exists(WoW_Addon_Pfad & "\Altoholic") Then
            Addons.Altoholic_Installed.Checked = True
            Addons.Altoholic_Install.Text = Button_Deinstall
            Installed += 1
        Else
            Addons.Altoholic_Installed.Checked = False
            Addons.Altoholic_Install.Text = Button_Install
        End If

        'Auctioneer
        If IO.Directory.Exists(WoW_Addon_Pfad & "\Auc-Advanced") Then
            Addons.Auctioneer_Installed.Checked = True
            Addons.Auctioneer_Install.Text = Button_Deinstall
            Installed += 1
        Else
            Addons.Auctioneer_Install.Text = Button_Install
            Addons.Auctioneer_Installed.Checked = False
        End If

        'MobMap
        If IO.Directory.Exists(WoW_Addon_Pfad & "\MobMap") Then
            Addons.MobMap_Installed.Checked = True
            Addons.MobMap_Install.Text = Button_Deinstall
            Installed += 1
        Else
            Addons.MobMap_Installed.Checked = False
            Addons.MobMap_Install.Text = Button_Install
        End If

        'ACP
        If IO.Directory.Exists(WoW_Addon_Pfad & "\ACP") Then
            Addons.ACP_Installed.Checked = True
            Addons.ACP_Install.Text = Button_Deinstall
            Installed += 1
        Else
            Addons.ACP_Installed.Checked = False
            Addons.ACP_Install.Text = Button_Install
        End If

        'Ackis Recipe List
        If IO.Directory.Exists(WoW_Addon_Pfad & "\AckisRecipeList") Then
            Addons.AckisRecipeList_Installed.Checked = True
            Addons.AckisRecipeList_Install.Text = Button_Deinstall
            Installed += 1
        Else
            Addons.AckisRecipeList_Installed.Checked = False
            Addons.AckisRecipeList_Install.Text = Button_Install
        End If

        'DBM
        If IO.Directory.Exists(WoW_Addon_Pfad & "\DBM-Core") Then
            Addons.DBM_Installed.Checked = True
            Addons.DBM_Install.Text = Button_Deinstall
            Installed += 1
        Else
            Addons.DBM_Installed.Checked = False
            Addons.DBM_Install.Text = Button_Install
        End If

        'Silver_Dragon
        If IO.Directory.Exists(WoW_Addon_Pfad & "\SilverDragon") Then
            Addons.Silver_Dragon_Installed.Checked = True
            Addons.Silver_Dragon_Install.Text = Button_Deinstall
            Installed += 1
        Else
            Addons.Silver_Dragon_Installed.Checked = False
            Addons.Silver_Dragon_Install.Text = Button_Install
        End If

        ' HealBot
        If IO.Directory.Exists(WoW_Addon_Pfad & "\HealBot") Then
            Addons.HealBot_Installed.Checked = True
            Addons.HealBot_Install.Text = Button_Deinstall
            Installed += 1
        Else
            Addons.HealBot_Installed.Checked = False
            Addons.HealBot_Install.Text = Button_Install
        End If

        ' GearScore
        If IO.Directory.Exists(WoW_Addon_Pfad & "\GearScore") Then
            Addons.GearScore_Installed.Checked = True
            Addons.GearScore_Install.Text = Button_Deinstall
            Installed += 1
        Else
            Addons.GearScore_Installed.Checked = False
            Addons.GearScore_Install.Text = Button_Install
        End If

        ' RaidRoll
        If IO.Directory.Exists(WoW_Addon_Pfad & "\RaidRoll") Then
            Addons.RaidRoll_installed.Checked = True
            Addons.RaidRoll_Install.Text = Button_Deinstall
            Installed += 1
        Else
            Addons.RaidRoll_installed.Checked = False
            Addons.RaidRoll_Install.Text = Button_Install
        End If

        ' Grid
        If IO.Directory.Exists(WoW_Addon_Pfad & "\Grid") Then
            Addons.Grid_Installed.Checked = True
            Addons.Grid_Install.Text = Button_Deinstall
            Installed += 1
        Else
            Addons.Grid_Installed.Checked = False
            Addons.Grid_Install.Text = Button_Install
        End If

        ' Omen
        If IO.Directory.Exists(WoW_Addon_Pfad & "\Omen") Then
            Addons.Omen_Installed.Checked = True
            Addons.Omen_Install.Text = Button_Deinstall
            Installed += 1
        Else
            Addons.Omen_Installed.Checked = False
            Addons.Omen_Install.Text = Button_Install
        End If

        ' WIM
        If IO.Directory.Exists(WoW_Addon_Pfad & "\WIM") Then
            Addons.WIM_Installed.Checked = True
            Addons.WIM_Install.Text = Button_Deinstall
            Installed += 1
        Else
            Addons.WIM_Installed.Checked = False
            Addons.WIM_Install.Text = Button_Install
        End If

        'Minimap
        If IO.Directory.Exists(WoW_Addon_Pfad & "\MinimapButtonFrame") Then
            Addons.Minimap_Installed.Checked = True
            Addons.Minimap_Install.Text = Button_Deinstall
            Installed += 1
        Else
            Addons.Minimap_Installed.Checked = False
            Addons.Minimap_Install.Text = Button_Install
        End If

        'Postal
        If IO.Directory.Exists(WoW_Addon_Pfad & "\Postal") Then
            Addons.Postal_Installed.Checked = True
            Addons.Postal_Install.Text = Button_Deinstall
            Installed += 1
        Else
            Addons.Postal_Installed.Checked = False
            Addons.Postal_Install.Text = Button_Install
        End If

        'Titan Panel
        If IO.Directory.Exists(WoW_Addon_Pfad & "\Titan") Then
            Addons.Titan_Installed.Checked = True
            Addons.Titan_Install.Text = Button_Deinstall
            Installed += 1
        Else
            Addons.Titan_Installed.Checked = False
            Addons.Titan_Install.Text = Button_Install
        End If

        'Chatter
        If IO.Directory.Exists(WoW_Addon_Pfad & "\Chatter") Then
            Addons.Chatter_Installed.Checked = True
            Addons.Chatter_Install.Text = Button_Deinstall
            Installed += 1
        Else
            Addons.Chatter_Installed.Checked = False
            Addons.Chatter_Install.Text = Button_Install
        End If

        ' AtlasLoot
        If IO.Directory.Exists(WoW_Addon_Pfad & "\AtlasLoot") Then
            Addons.AtlasLoot_Installed.Checked = True
            Addons.AtlasLoot_Install.Text = Button_Deinstall
            Installed += 1
        Else
            Addons.AtlasLoot_Installed.Checked = False
            Addons.AtlasLoot_Install.Text = Button_Install
        End If

        ' Bartender4
        If IO.Directory.Exists(WoW_Addon_Pfad & "\Bartender4") Then
            Addons.Bartender_Installed.Checked = True
            Addons.Bartender_Install.Text = Button_Deinstall
            Installed += 1
        Else
            Addons.Bartender_Installed.Checked = False
            Addons.Bartender_Install.Text = Button_Install
        End If

        ' ClassTimer
        If IO.Directory.Exists(WoW_Addon_Pfad & "\ClassTimer") Then
            Addons.ClassTimer_Installed.Checked = True
            Addons.ClassTimer_Install.Text = Button_Deinstall
            Installed += 1
        Else
            Addons.ClassTimer_Installed.Checked = False
            Addons.ClassTimer_Install.Text = Button_Install
        End If

        ' Recount
        If IO.Directory.Exists(WoW_Addon_Pfad & "\Recount") Then
            Addons.Recount_Installed.Checked = True
            Addons.Recount_Install.Text = Button_Deinstall
            Installed += 1
        Else
            Addons.Recount_Installed.Checked = False
            Addons.Recount_Install.Text = Button_Install
        End If

        ' Bagnon
        If IO.Directory.Exists(WoW_Addon_Pfad & "\Bagnon") Then
            Addons.Bagnon_Installed.Checked = True
            Addons.Bagnon_Install.Text = Button_Deinstall
            Installed += 1
        Else
            Addons.Bagnon_Installed.Checked = False
            Addons.Bagnon_Install.Text = Button_Install
        End If

        ' Quartz
        If IO.Directory.Exists(WoW_Addon_Pfad & "\Quartz") Then
            Addons.Quartz_Installed.Checked = True
            Addons.Quartz_Install.Text = Button_Deinstall
            Installed += 1
        Else
            Addons.Quartz_Installed.Checked = False
            Addons.Quartz_Install.Text = Button_Install
        End If

        ' VIPTeleport
        If IO.Directory.Exists(WoW_Addon_Pfad & "\VIPTeleport") Then
            Addons.VIPTeleport_Installed.Checked = True
            Addons.VIPTeleport_Install.Text = Button_Deinstall
            Installed += 1
        Else
            Addons.VIPTeleport_Installed.Checked = False
            Addons.VIPTeleport_Install.Text = Button_Install
        End If

        ' Each block adds at most one, so with three of the folders present this returns 3.
        Return Installed
    End Function

    ''' <summary>
    ''' Each addon pairs a download address built on Addon_DL_URL, declared far above so it is
    ''' already set here, with an expected MD5 in the 32-digit uppercase form MD5FileHash returns,
    ''' allowing a plain string comparison.
    ''' </summary>
    Public PallyPower_DL As String = Addon_DL_URL & "PallyPower-v3.2.20.zip"
    Public PallyPower_MD5 As String = "4D0536B7514909185EFE8B2E29397B46"

    Public Altoholic_DL As String = Addon_DL_URL & "Altoholic.zip"
    Public Altoholic_MD5 As String = "CF0E0C7F2482B073442ECF30B5AB7A61"

    Public Auctioneer_DL As String = Addon_DL_URL & "AuctioneerSuite-5.8.4723.zip"
    Public Auctioneer_MD5 As String = "15E33D9743F06E442028EF30E499B8EB"

    Public MobMap_DL As String = Addon_DL_URL & "MobMap355.german.zip"
    Public MobMap_MD5 As String = "27B1EFFDAB9F1C5B8107500213ECA577"

    Public ACP_DL As String = Addon_DL_URL & "ACP.zip"
    Public ACP_MD5 As String = "668F8F8511A2CCB6467DB502919183A5"

    Public AckisRecipeList_DL As String = Addon_DL_URL & "AckisRecipeList.zip"
    Public AckisRecipeList_MD5 As String = "9AFCF976A5060C0588B7871517984AFC"

    Public DBM_DL As String = Addon_DL_URL & "DBM.zip"
    Public DBM_MD5 As String = "399354296E6EB07CF8B4D0A9F6BE3548"

    Public Silver_Dragon_DL As String = Addon_DL_URL & "SilverDragon-v2.3.4-6-g0c8a67f.zip"
    Public Silver_Dragon_MD5 As String = "2BE1E3CE49D34E00892832928EE13655"

    Public HealBot_DL As String = Addon_DL_URL & "HealBot.zip"
    Public HealBot_MD5 As String = "5699446A185CEA47ABBE514E5099A82A"

    Public GearScore_DL As String = Addon_DL_URL & "GearScore_3_3_5.zip"
    Public GearScore_MD5 As String = "587911A85809880ACA49D67DD38696FC"

    Public RaidRoll_DL As String = Addon_DL_URL & "RaidRoll_4.4.15.zip"
    Public RaidRoll_MD5 As String = "809850B6B2AD614403C1101CE1669FA9"

    Public Grid_DL As String = Addon_DL_URL & "Grid-r1318.zip"
    Public Grid_MD5 As String = "12EF239A4F505E7E7AD28DB155B6DD19"

    Public Omen_DL As String = Addon_DL_URL & "Omen-v3.0.9.zip"
    Public Omen_MD5 As String = "6B3DEF94694E62FA586B5B2450D70728"

    Public WIM_DL As String = Addon_DL_URL & "WIM-3.3.7.zip"
    Public WIM_MD5 As String = "E6B811D0949DC4A078D76B52A41B9794"

    Public Minimap_DL As String = Addon_DL_URL & "MinimapButtonFrame_3_1_1.zip"
    Public Minimap_MD5 As String = "56413B952598990D0CDC4B259372E6E7"

    Public Postal_DL As String = Addon_DL_URL & "Postal-v3.3.2.zip"
    Public Postal_MD5 As String = "27722959BB4616672F155BD8B6861C95"

    Public Titan_DL As String = Addon_DL_URL & "TitanPanel-4.3.8.30300.zip"
    Public Titan_MD5 As String = "403D23C735584463268DE13F630D2836"

    Public Chatter_DL As String = Addon_DL_URL & "Chatter-v1.2.11.zip"
    Public Chatter_MD5 As String = "0207DD0C4B7A5EC3A92AFD3EBAD55A22"

    Public AtlasLoot_DL As String = Addon_DL_URL & "AtlasLoot-v5.11.07.zip"
    Public AtlasLoot_MD5 As String = "3E185C464D8ADCA4D3699C43DC1A559F"

    Public Bartender_DL As String = Addon_DL_URL & "Bartender4-4.4.2-12-g94f3b58.zip"
    Public Bartender_MD5 As String = "EA1F3EA2CC00C7D1A5E3B78381529BCD"

    Public ClassTimer_DL As String = Addon_DL_URL & "ClassTimer-2.3.30300.4.zip"
    Public ClassTimer_MD5 As String = "9380759BAD1B4B48A13053FA1111B4A4"

    Public VIPTeleport_DL As String = Addon_DL_URL & "VIPTeleport_2.5.2_WOTLK.zip"
    Public VIPTeleport_MD5 As String = "BF55ECDBB7F0901304C0F7B69D54C6DC"

    Public Recount_DL As String = Addon_DL_URL & "Recount-v4.0.1_release.zip"
    Public Recount_MD5 As String = "51DBF3EF4C2ED0211E9AD86D387E64B2"

    Public Bagnon_DL As String = Addon_DL_URL & "bagnon.zip"
    Public Bagnon_MD5 As String = "9DABCB9280CC14F0BBBB9BE04727273B"

    Public Quartz_DL As String = Addon_DL_URL & "Quartz-3.0.3.1.zip"
    Public Quartz_MD5 As String = "2049DDA2EAACC1E22B03C63E3F145BC4"

    '### WoW_Version ###
    Public Sub Check_Game_Ver()
        ' Hiding all three buttons first leaves at most one visible, and none when ComboBox1 holds
        ' text that matches no branch; in that case Patch_Ver keeps its previous value.
        Main.Button_Addon.Visible = False
        Main.Button_CATA_Addons.Visible = False
        Main.Button_TBC_Addons.Visible = False

        ' The tests are separate Ifs, but the text can equal only one literal, so at most one
        ' branch runs. This branch runs no checklist, so Patch_Ver_Check keeps its earlier value
        ' until CheckList calls TBC_Checklist.
        If Main.ComboBox1.Text = "TBC" Then
            Main.BackgroundImage = My.Resources.Background_TBC
            Patch_Ver = "TBC"
            Main.Button_TBC_Addons.Visible = True

        End If
        If Main.ComboBox1.Text = "WotLK" Then
            Main.BackgroundImage = My.Resources.Background_WotLK
            Patch_Ver = "WotLK"
            ' Runs before the button is shown so paths and Patch_Ver_Check match this edition; the
            ' run button itself changes only when CheckList is called.
            WotLK_Checklist()
            Main.Button_Addon.Visible = True


        End If

        If Main.ComboBox1.Text = "Cataclysm" Then
            Main.BackgroundImage = My.Resources.BackGround_Cata
            Patch_Ver = "Cataclysm"
            Cata_Checklist()
            Main.Button_CATA_Addons.Visible = True

        End If

    End Sub

    Public Sub TBC_Checklist()
        ' Always clears the flag, so CheckList leaves the run button disabled for this edition.
        Patch_Ver_Check = False
    End Sub

    ''' <summary>
    ''' Fills missing data, then validates the install. If the registry held no executable path, it
    ''' falls back to the machine-wide game path: a value such as C:\Games\G\Launcher.exe gives
    ''' WoW_Pfad C:\Games\G, WoW_Exe Wow.exe and WoW_Full_Pfad C:\Games\G\Wow.exe. Otherwise
    ''' WoW_Full_Pfad receives the German prompt text, which makes GetVersionInfo fail below. No
    ''' change here is written back to the registry.
    ''' </summary>
    Public Sub WotLK_Checklist()

        If WoW_Full_Pfad = Reg_Error Then
            ' A failed read returns Reg_Error, which does not contain the launcher name, so it
            ' leads to the prompt branch.
            WoW_Set_Pfad = RegRead("HKLM\SOFTWARE\Blizzard Entertainment\World of Warcraft\GamePath")
            If WoW_Set_Pfad.Contains("Launcher.exe") Then
                WoW_Set_Pfad = Path.GetDirectoryName(WoW_Set_Pfad)
                WoW_Full_Pfad = WoW_Set_Pfad & "\Wow.exe"
                WoW_Exe = Path.GetFileName(WoW_Full_Pfad)
                WoW_Pfad = Path.GetDirectoryName(WoW_Full_Pfad)
            Else
                WoW_Full_Pfad = "Doppelklick um zu suchen"
            End If
        End If

        ' These defaults live in memory only. TS3_Data is shared with Cata_Checklist, so whichever
        ' checklist runs first fills it, and the other sees a non-error value and keeps it.
        If Realm_Data = Reg_Error Then
            Realm_Data = "logon.renbetra-wow.example"
        End If
        If TS3_Data = Reg_Error Then
            TS3_Data = "ts.renbetra-wow.example:9994"
        End If

        ' Any failure inside, such as a path that is prompt text or a missing realmlist.wtf, lands
        ' in the Catch and clears the flag, so a matching version alone does not pass.
        Try
            Info = FileVersionInfo.GetVersionInfo(WoW_Full_Pfad) 'Version auslesen
            ' A version such as "3, 3, 5, 12340" becomes "3. 3. 5. 12340"; the spaces after the
            ' commas stay, which is why the comparison below includes them.
            WoW_Version = Replace(Info.FileVersion, ",", ".") 'Komma durch Punkt Ersetzen

            If Directory.Exists(WoW_Pfad & "\Data\enEN") Then
                WoW_Lang = "enEN"
            Else
                WoW_Lang = "deDE"
            End If

            ' The language folder decides which realmlist.wtf is read, and its whole text is
            ' stored in Realmlist_Read before the version is judged.
            Realmlist = (WoW_Pfad & "\Data\" & WoW_Lang & "\realmlist.wtf")
            Realmlist_Read = File.ReadAllText(Realmlist)

            ' Only this exact build string passes; any other build, or the same numbers without
            ' the spaces, sets False.
            If WoW_Version = "3. 3. 5. 12340" Then
                Patch_Ver_Check = True

            Else
                Patch_Ver_Check = False
            End If

        Catch ex As Exception
            Patch_Ver_Check = False
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors WotLK_Checklist for the Cata_ fields, with its own defaults, prompt and accepted
    ''' build. It falls back to the same machine-wide game path and overwrites the shared
    ''' WoW_Version, WoW_Lang, Realmlist, Realmlist_Read and Info fields.
    ''' </summary>
    Public Sub Cata_Checklist()
        If Cata_Full_Pfad = Reg_Error Then
            Cata_Set_Pfad = RegRead("HKLM\SOFTWARE\Blizzard Entertainment\World of Warcraft\GamePath")
            If Cata_Set_Pfad.Contains("Launcher.exe") Then
                Cata_Set_Pfad = Path.GetDirectoryName(Cata_Set_Pfad)
                Cata_Full_Pfad = Cata_Set_Pfad & "\Wow.exe"
                Cata_Exe = Path.GetFileName(Cata_Full_Pfad)
                Cata_Pfad = Path.GetDirectoryName(Cata_Full_Pfad)
            Else
                Cata_Full_Pfad = "Bitte die Cata.exe hinein ziehen"
            End If
        End If

        If Cata_Realm_Data = Reg_Error Then
            Cata_Realm_Data = "logon.realm-two.example:3727"
        End If
        ' If WotLK_Checklist ran first, TS3_Data is already filled here and this default is
        ' skipped.
        If TS3_Data = Reg_Error Then
            TS3_Data = "ts.realm-two.example:9995"
        End If

        Try
            Info = FileVersionInfo.GetVersionInfo(Cata_Full_Pfad) 'Version auslesen
            WoW_Version = Replace(Info.FileVersion, ",", ".") 'Komma durch Punkt Ersetzen

            If Directory.Exists(Cata_Pfad & "\Data\enEN") Then
                WoW_Lang = "enEN"
            Else
                WoW_Lang = "deDE"
            End If

            Realmlist = (Cata_Pfad & "\Data\" & WoW_Lang & "\realmlist.wtf")
            Realmlist_Read = File.ReadAllText(Realmlist)

            ' Same spacing rule as the other checklist: a version of "4, 0, 6, 13623" becomes
            ' exactly this literal.
            If WoW_Version = "4. 0. 6. 13623" Then
                Patch_Ver_Check = True

            Else
                Patch_Ver_Check = False
            End If

        Catch ex As Exception
            Patch_Ver_Check = False
        End Try

    End Sub


    ''' <summary>
    ''' Re-runs the checklist for the edition recorded by Check_Game_Ver, so it must follow that
    ''' call. While Patch_Ver is still Nothing, no branch runs and the button follows the flag as
    ''' last set.
    ''' </summary>
    Public Sub CheckList()
        If Patch_Ver = "WotLK" Then
            WotLK_Checklist()
        ElseIf Patch_Ver = "TBC" Then
            TBC_Checklist()
        ElseIf Patch_Ver = "Cataclysm" Then
            Cata_Checklist()
        End If


        ' The String flag is converted back to Boolean here: "True" enables the run button and
        ' "False" disables it.
        Main.Button_WoWRun.Enabled = Patch_Ver_Check
    End Sub

    ''' <summary>
    ''' Lets the user pick the executable through Einstellung's file dialog and accepts it only if
    ''' its version equals the build WotLK_Checklist accepts. On a match it stores the path in
    ''' WoW_Full_Pfad and returns it; otherwise, including a cancelled dialog, it returns the German
    ''' prompt text. WoW_Pfad, WoW_Exe and the registry stay unchanged, and the locals Info,
    ''' Temp_Var and WoW_Version hide the module fields of the same names.
    ''' </summary>
    Public Function ChooseFolder()
        Dim Temp_Bool As Boolean
        Dim Info
        Dim Temp_Var As String = ""
        Temp_Bool = False

        ' The dialog filter matches names regardless of case, but the Contains test below is
        ' case-sensitive, so a file picked as wow.exe is rejected.
        Einstellung.OpenFileDialog1.Filter = "Wow.exe (Wow.exe)| Wow.exe"

        If Einstellung.OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            Temp_Var = Einstellung.OpenFileDialog1.FileName
        End If

        If Temp_Var.Contains("Wow.exe") = True Then
            ' The balloon appears as soon as the name matches, before the version check, so it
            ' also shows for a rejected build.
            Main.NotifyIcon1.ShowBalloonTip(100000, "WoW Launcher", "Wow.exe gefunden", ToolTipIcon.Info)

            Info = FileVersionInfo.GetVersionInfo(Temp_Var)
            Dim WoW_Version = Replace(Info.FileVersion, ",", ".") 'Komma durch Punkt Ersetzen

            If WoW_Version = "3. 3. 5. 12340" Then
                Temp_Bool = True
                WoW_Full_Pfad = Temp_Var

            Else
                Temp_Bool = False
            End If

        End If

        If Temp_Bool = True Then
            Return Temp_Var

        Else
            Temp_Var = "Bitte doppelt klicken um nach der .exe zu suchen"
            Return Temp_Var
        End If


    End Function

End Module
