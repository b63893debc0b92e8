' Reads the current Explorer context-menu and New-menu registrations from HKEY_CLASSES_ROOT when
' the form loads, and shows each one as the ticked or unticked state of a checkbox. Form1_Load
' first checks for administrator rights, then opens every key read-only, copies the default value
' or a named value out as a string, and closes all the keys in one loop. Only after that does it
' compare the copied strings, or the mere presence of a key, with fixed expected texts to decide
' CheckBox1 through CheckBox38. Where several keys feed one checkbox, the last of them in code
' order whose value exists decides the box, so the order of those blocks sets the result.
Imports Microsoft.Win32
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once when the form loads and fills the checkboxes from the registry. It works in three
    ''' phases that must stay in this order. First it opens each key and reads its value into a
    ''' local string. Then it closes every opened key. Last it compares the strings and sets the
    ''' boxes. A missing key or value leaves its string as Nothing, and the matching checkbox then
    ''' keeps whatever state it already had, unless the box is one of the presence-only boxes
    ''' further down.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Win32API.IsUserAnAdmin is compared with False, so a False result takes this branch and
        ' any other result skips it. The program shows the warning and then ends processes by
        ' name.
        If Win32API.IsUserAnAdmin = False Then


            ' The text tells the user they lack administrator rights and must run the program as
            ' administrator for it to work properly. MessageBox.Show blocks, so the kill loop
            ' below runs only after the user presses OK.
            MessageBox.Show("あなたには管理者権限がありません。" + ControlChars.Lf +
                            "ソフトウェアを正常動作させるためには、管理者として実行させてください。",
                            "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            'プロセスを強制的に終了
            For Each p As System.Diagnostics.Process In
            System.Diagnostics.Process.GetProcessesByName("右クリックメニュー改")
                ' Every running process whose name matches the given string is killed, and that
                ' can include this one. Process.Kill does not wait for the process to exit, so
                ' Load keeps running the registry reads below until the process actually ends.
                p.Kill()
            Next
        End If


        ' Sets the control that holds keyboard focus when the form first appears. Nothing else in
        ' this method uses Button3.
        Me.ActiveControl = Button3

        '--------------
        ' サブキーを開く
        '--------------
        Dim shutdown As RegistryKey
        'HKEY_CLASSES_ROOT\Directory\Background\shell\Shutdown\command を開く

        shutdown = Registry.ClassesRoot.OpenSubKey(
        "Directory\Background\shell\Shutdown\command", False)

        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim shutdown_Value As String = Nothing


        ' OpenSubKey returns Nothing when the key does not exist, so shutdown_Value stays Nothing
        ' and CheckBox1 is left as it is. GetValue("") reads the key's default value. DirectCast
        ' requires that value to be a string, so a value of another registry type would throw and
        ' stop the rest of Load.
        If shutdown IsNot Nothing Then
            '値の取得
            shutdown_Value = DirectCast(shutdown.GetValue(""), String)

        End If

        'HKEY_CLASSES_ROOT\Directory\Background\shell\Restart\command を開く
        '--------------
        ' サブキーを開く
        '--------------
        Dim restart As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "Directory\Background\shell\Restart\command", False)


        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim restart_Value As String = Nothing

        ' Same pattern as the shutdown block. The default value of the Restart command key is
        ' copied for the CheckBox2 comparison further down, and a missing key leaves restart_Value
        ' as Nothing.
        If restart IsNot Nothing Then
            '値の取得
            restart_Value = DirectCast(restart.GetValue(""), String)
        End If

        'HKEY_CLASSES_ROOT\Directory\Background\shell\Logoff\command を開く
        '--------------
        ' サブキーを開く
        '--------------
        Dim logoff As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "Directory\Background\shell\Logoff\command", False)

        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim logoff_Value As String = Nothing

        ' Copies the default value of the Logoff command key. The only use of this string is the
        ' comparison that decides CheckBox3.
        If logoff IsNot Nothing Then
            '値の取得
            logoff_Value = DirectCast(logoff.GetValue(""), String)
        End If


        'HKEY_CLASSES_ROOT\Directory\Background\shell\Lock\command を開く
        '--------------
        ' サブキーを開く
        '--------------
        Dim lock As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "Directory\Background\shell\Lock\command", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim lock_Value As String = Nothing


        ' Copies the Lock command's default value for CheckBox4. The key is opened with False,
        ' meaning read-only, as every key in this method is.
        If lock IsNot Nothing Then
            '値の取得
            lock_Value = DirectCast(lock.GetValue(""), String)
        End If


        'HKEY_CLASSES_ROOT\Directory\Background\shell\Hibernate
        '--------------
        ' サブキーを開く
        '--------------
        Dim hibernate As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "Directory\Background\shell\Hibernate\command", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim hibernate_Value As String = Nothing

        ' The Hibernate command string is compared later with a rundll32 command line to decide
        ' CheckBox5.
        If hibernate IsNot Nothing Then
            '値の取得
            hibernate_Value = DirectCast(hibernate.GetValue(""), String)

        End If


        ' HKEY_CLASSES_ROOT\*\shellex\ContextMenuHandlers\Open With
        '--------------
        ' サブキーを開く
        '--------------
        Dim open_with As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "*\shellex\ContextMenuHandlers\Open With", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim open_with_Value As String = Nothing

        ' The Open With handler key's default value is expected to hold a GUID string. It is
        ' compared with a fixed GUID, written with braces, to decide CheckBox6.
        If open_with IsNot Nothing Then
            '値の取得
            open_with_Value = DirectCast(open_with.GetValue(""), String)
        End If


        'HKEY_CLASSES_ROOT\*\shellex\ContextMenuHandlers\Sharing
        '--------------
        ' サブキーを開く
        '--------------
        Dim sharing_file As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "*\shellex\ContextMenuHandlers\Sharing", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim sharing_file_Value As String = Nothing

        ' This is the first of three Sharing handler keys, for files, drives and folders. All
        ' three feed CheckBox7, and each is compared with the same GUID.
        If sharing_file IsNot Nothing Then
            '値の取得
            sharing_file_Value = DirectCast(sharing_file.GetValue(""), String)
        End If


        ' HKEY_CLASSES_ROOT\Drive\shellex\ContextMenuHandlers\Sharing
        '--------------
        ' サブキーを開く
        '--------------
        Dim sharing_drive As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "Drive\shellex\ContextMenuHandlers\Sharing", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim sharing_drive_Value As String = Nothing

        ' The drive variant of Sharing. Its comparison runs after the file variant's, so a present
        ' drive value overrides what the file value set on CheckBox7.
        If sharing_drive IsNot Nothing Then
            '値の取得
            sharing_drive_Value = DirectCast(sharing_drive.GetValue(""), String)

        End If

        'HKEY_CLASSES_ROOT\Directory\shellex\ContextMenuHandlers\Sharing
        '--------------
        ' サブキーを開く
        '--------------
        Dim sharing_folder As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "Directory\shellex\ContextMenuHandlers\Sharing", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim sharing_folder_Value As String = Nothing

        ' The folder variant of Sharing is read last, so whenever its value exists it alone
        ' decides CheckBox7.
        If sharing_folder IsNot Nothing Then
            '値の取得
            sharing_folder_Value = DirectCast(sharing_folder.GetValue(""), String)

        End If


        'HKEY_CLASSES_ROOT\AllFilesystemObjects\shellex\ContextMenuHandlers\{596AB062-B4D2-4215-9F74-E9109B0A8153}
        '--------------
        ' サブキーを開く
        '--------------
        Dim security As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "AllFilesystemObjects\shellex\ContextMenuHandlers\{596AB062-B4D2-4215-9F74-E9109B0A8153}", False)



        'HKEY_CLASSES_ROOT\Directory\shellex\ContextMenuHandlers\{596AB062-B4D2-4215-9F74-E9109B0A8153}
        '--------------
        ' サブキーを開く
        '--------------
        Dim security_dir As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "Directory\shellex\ContextMenuHandlers\{596AB062-B4D2-4215-9F74-E9109B0A8153}", False)


        'HKEY_CLASSES_ROOT\Folder\ShellEx\ContextMenuHandlers\Library Location
        Dim library As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "Folder\ShellEx\ContextMenuHandlers\Library Location", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim library_Value As String = Nothing


        ' CheckBox8 is written here and again just below. The second block keeps the box ticked
        ' when either the AllFilesystemObjects key or the Directory key exists.
        If security IsNot Nothing Then
            ' Only the existence of the key matters here. No value is read from either key with
            ' this GUID name, and the key objects are tested before they are closed.
            CheckBox8.Checked = True
        Else
            CheckBox8.Checked = False
        End If

        'HKEY_CLASSES_ROOT\Directory\shellex\ContextMenuHandlers\{596AB062-B4D2-4215-9F74-E9109B0A8153}
        If security_dir IsNot Nothing OrElse security IsNot Nothing Then
            ' Example: security is missing and security_dir exists. The block above sets False,
            ' and this block then sets True, so the final state is ticked.
            CheckBox8.Checked = True
        Else
            CheckBox8.Checked = False
        End If

        ' This read is independent of the CheckBox8 logic above it. The library handler value is
        ' compared with a GUID to decide CheckBox9.
        If library IsNot Nothing Then
            '値の取得
            library_Value = DirectCast(library.GetValue(""), String)
        End If


        'HKEY_CLASSES_ROOT\AllFilesystemObjects\shellex\ContextMenuHandlers\SendTo
        Dim sendto_all_file As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "AllFilesystemObjects\shellex\ContextMenuHandlers\SendTo", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim sendto_all_file_Value As String = Nothing


        ' The SendTo handler under AllFilesystemObjects gives the default value that decides
        ' CheckBox10.
        If sendto_all_file IsNot Nothing Then
            '値の取得
            sendto_all_file_Value = DirectCast(sendto_all_file.GetValue(""), String)
        End If


        '************************************************************************
        'HKEY_CLASSES_ROOT\*\shellex\ContextMenuHandlers\{90AA3A4E-1CBA-4233-B8BB-535773D48449}
        Dim taskband_pin As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "*\shellex\ContextMenuHandlers\{90AA3A4E-1CBA-4233-B8BB-535773D48449}", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim taskband_pin_Value As String = Nothing


        ' Unlike most handler keys here, the expected default value for this key is plain text,
        ' "Taskband Pin", and not a GUID. CheckBox11 depends on it.
        If taskband_pin IsNot Nothing Then
            '値の取得
            taskband_pin_Value = DirectCast(taskband_pin.GetValue(""), String)
        End If


        'HKEY_CLASSES_ROOT\*\shellex\ContextMenuHandlers\{a2a9545d-a0c2-42b4-9708-a0b2badd77c8}
        Dim start_menu_pin As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "*\shellex\ContextMenuHandlers\{a2a9545d-a0c2-42b4-9708-a0b2badd77c8}", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim start_menu_pin_Value As String = Nothing

        ' The expected default value is the text "Start Menu Pin", which decides CheckBox12.
        If start_menu_pin IsNot Nothing Then
            '値の取得
            start_menu_pin_Value = DirectCast(start_menu_pin.GetValue(""), String)
        End If


        'HKEY_CLASSES_ROOT\AllFilesystemObjects\shellex\ContextMenuHandlers\CopyAsPathMenu
        Dim CopyAsPathMenu As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "AllFilesystemObjects\shellex\ContextMenuHandlers\CopyAsPathMenu", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim CopyAsPathMenu_Value As String = Nothing

        ' The copy-as-path handler's default value is compared with a GUID to decide CheckBox13.
        If CopyAsPathMenu IsNot Nothing Then
            '値の取得
            CopyAsPathMenu_Value = DirectCast(CopyAsPathMenu.GetValue(""), String)

        End If

        '*************************************************************************************


        'HKEY_CLASSES_ROOT\Folder\shell\opennewprocess
        Dim opennewprocess As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "Folder\shell\opennewprocess", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim opennewprocess_Value As String = Nothing


        ' This block reads the named value ExplorerHost, not the default value, from
        ' Folder\shell\opennewprocess. That named value is the one compared for CheckBox14.
        If opennewprocess IsNot Nothing Then
            '値の取得
            opennewprocess_Value = DirectCast(opennewprocess.GetValue("ExplorerHost"), String)
        End If


        'HKEY_CLASSES_ROOT\Folder\shell\opennewwindow\command
        Dim opennewwindow As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "Folder\shell\opennewwindow\command", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim opennewwindow_Value As String = Nothing


        ' This block reads the named value DelegateExecute from the command subkey of
        ' opennewwindow. It must match a fixed GUID to tick CheckBox15.
        If opennewwindow IsNot Nothing Then
            '値の取得
            opennewwindow_Value = DirectCast(opennewwindow.GetValue("DelegateExecute"), String)
        End If


        'HKEY_CLASSES_ROOT\Directory\Background\shellex\ContextMenuHandlers\New
        Dim shellex_New As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "Directory\Background\shellex\ContextMenuHandlers\New", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim shellex_New_value As String = Nothing


        ' The New handler under the directory background gives its default value, which is
        ' compared with a GUID for CheckBox16.
        If shellex_New IsNot Nothing Then
            '値の取得
            shellex_New_value = DirectCast(shellex_New.GetValue(""), String)
        End If


        'Directory\shell\cmd
        Dim cmd_Directory_shell As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "Directory\shell\cmd", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim cmd_Directory_shell_value As String = Nothing


        ' This is the first of three cmd shell keys, for directories, directory backgrounds and
        ' drives. All of them feed CheckBox17, and each is expected to hold the same resource
        ' string.
        If cmd_Directory_shell IsNot Nothing Then
            '値の取得
            cmd_Directory_shell_value = DirectCast(cmd_Directory_shell.GetValue(""), String)
        End If


        'Directory\Background\shell\cmd
        Dim cmd_Directory_Background_shell As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "Directory\Background\shell\cmd", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim cmd_Directory_Background_shell_value As String = Nothing


        ' The background variant is compared after the Directory variant, so it overrides that one
        ' whenever its value exists.
        If cmd_Directory_Background_shell IsNot Nothing Then
            '値の取得
            cmd_Directory_Background_shell_value = DirectCast(cmd_Directory_Background_shell.GetValue(""), String)
        End If


        'Drive\shell\cmd
        Dim cmd_Drive_shell As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "Drive\shell\cmd", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim cmd_Drive_shell_value As String = Nothing

        ' The Drive variant is compared last among the three and, when present, has the final say
        ' on CheckBox17.
        If cmd_Drive_shell IsNot Nothing Then
            '値の取得
            cmd_Drive_shell_value = DirectCast(cmd_Drive_shell.GetValue(""), String)
        End If

        'lnkfile\Shellex\ContextMenuHandlers\OpenContainingFolderMenu
        '--------------
        ' サブキーを開く
        '--------------
        Dim OpenContainingFolderMenu As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "lnkfile\shellex\ContextMenuHandlers\OpenContainingFolderMenu", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim OpenContainingFolderMenu_Value As String = Nothing

        ' The .lnk handler's default value is compared with a GUID to decide CheckBox18.
        If OpenContainingFolderMenu IsNot Nothing Then
            '値の取得
            OpenContainingFolderMenu_Value = DirectCast(OpenContainingFolderMenu.GetValue(""), String)

        End If

        '=====================================================================================
        'batfile\shell\runasuser
        Dim runasuser_batfile As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "batfile\shell\runasuser", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim runasuser_batfile_Value As String = Nothing

        ' This is the first of five runasuser verb keys, for batfile, cmdfile, exefile, mscfile
        ' and Msi.Package. All five feed CheckBox19 with the same expected resource string.
        If runasuser_batfile IsNot Nothing Then
            '値の取得
            runasuser_batfile_Value = DirectCast(runasuser_batfile.GetValue(""), String)
        End If
        '********************************************************************************
        'cmdfile\shell\runasuser
        Dim runasuser_cmdfile As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "cmdfile\shell\runasuser", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim runasuser_cmdfile_Value As String = Nothing


        ' The cmdfile variant of runasuser. Its comparison comes after the batfile one for
        ' CheckBox19.
        If runasuser_cmdfile IsNot Nothing Then
            '値の取得
            runasuser_cmdfile_Value = DirectCast(runasuser_cmdfile.GetValue(""), String)

        End If

        '*********************************************************************************

        'exefile\shell\runasuser
        Dim runasuser_exefile As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "exefile\shell\runasuser", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim runasuser_exefile_Value As String = Nothing


        ' The exefile variant of runasuser, third in the CheckBox19 sequence.
        If runasuser_exefile IsNot Nothing Then
            '値の取得
            runasuser_exefile_Value = DirectCast(runasuser_exefile.GetValue(""), String)

        End If

        '******************************************************************************
        'mscfile\shell\runasuser
        Dim runasuser_mscfile As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "mscfile\shell\runasuser", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim runasuser_mscfile_Value As String = Nothing


        ' The mscfile variant of runasuser, fourth in the CheckBox19 sequence.
        If runasuser_mscfile IsNot Nothing Then
            '値の取得
            runasuser_mscfile_Value = DirectCast(runasuser_mscfile.GetValue(""), String)
        End If

        '******************************************************************************
        'Msi.Package\shell\runasuser
        Dim runasuser_msi_pkg As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "Msi.Package\shell\runasuser", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim runasuser_msi_pkg_Value As String = Nothing

        ' The Msi.Package variant is compared last, so when its value exists it alone sets
        ' CheckBox19.
        If runasuser_msi_pkg IsNot Nothing Then
            '値の取得
            runasuser_msi_pkg_Value = DirectCast(runasuser_msi_pkg.GetValue(""), String)
        End If

        '**************************************************************************************
        'runas
        'batfile\shell\runas
        Dim runas_bat As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "batfile\shell\runas", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim runas_bat_value As String = Nothing


        ' This block reads the named value HasLUAShield, not the default value. Five runas keys
        ' feed CheckBox20 this way. A missing key or a missing HasLUAShield value both leave the
        ' string Nothing.
        If runas_bat IsNot Nothing Then
            '値の取得
            runas_bat_value = DirectCast(runas_bat.GetValue("HasLUAShield"), String)
        End If

        'exefile\shell\runas
        Dim runas_exe As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "exefile\shell\runas", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim runas_exe_value As String = Nothing


        ' Same HasLUAShield read, for exefile, second in the CheckBox20 sequence.
        If runas_exe IsNot Nothing Then
            '値の取得
            runas_exe_value = DirectCast(runas_exe.GetValue("HasLUAShield"), String)
        End If


        'cmdfile\shell\runas
        Dim runas_cmd As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "cmdfile\shell\runas", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim runas_cmd_value As String = Nothing


        ' Same HasLUAShield read, for cmdfile, third in the CheckBox20 sequence.
        If runas_cmd IsNot Nothing Then
            '値の取得
            runas_cmd_value = DirectCast(runas_cmd.GetValue("HasLUAShield"), String)
        End If


        'cplfile\shell\runas
        Dim runas_cpl As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "cplfile\shell\runas", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim runas_cpl_value As String = Nothing


        ' Same HasLUAShield read, for cplfile, fourth in the CheckBox20 sequence.
        If runas_cpl IsNot Nothing Then
            '値の取得
            runas_cpl_value = DirectCast(runas_cpl.GetValue("HasLUAShield"), String)
        End If

        'mscfile\shell\RunAs
        Dim runas_msc As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "mscfile\shell\RunAs", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim runas_msc_value As String = Nothing


        ' The key is spelled RunAs here, but registry key names are case-insensitive, so this
        ' opens the same verb key as the other runas lines. It is last in the CheckBox20 sequence.
        If runas_msc IsNot Nothing Then
            '値の取得
            runas_msc_value = DirectCast(runas_msc.GetValue("HasLUAShield"), String)
        End If

        '************************************************************************************************
        'EXEfile\shellex\ContextMenuHandlers\Compatibility

        Dim Compatibility_exe As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "exefile\shellex\ContextMenuHandlers\Compatibility", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim Compatibility_exe_value As String = Nothing


        ' This is the first of five Compatibility handler keys. All of them are compared with one
        ' GUID to decide CheckBox21, and the last one present wins.
        If Compatibility_exe IsNot Nothing Then
            '値の取得
            Compatibility_exe_value = DirectCast(Compatibility_exe.GetValue(""), String)
        End If
        '**********************************************************

        'HKEY_CLASSES_ROOT\batfile\ShellEx\ContextMenuHandlers\Compatibility
        Dim Compatibility_bat As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "batfile\ShellEx\ContextMenuHandlers\Compatibility", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim Compatibility_bat_value As String = Nothing

        ' The batfile Compatibility handler. Its default value is compared for CheckBox21 after
        ' the exefile one.
        If Compatibility_bat IsNot Nothing Then
            '値の取得
            Compatibility_bat_value = DirectCast(Compatibility_bat.GetValue(""), String)
        End If


        '**********************************************************
        'HKEY_CLASSES_ROOT\cmdfile\ShellEx\ContextMenuHandlers\Compatibility
        Dim Compatibility_cmd As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "cmdfile\ShellEx\ContextMenuHandlers\Compatibility", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim Compatibility_cmd_value As String = Nothing


        ' The cmdfile Compatibility handler, third in the CheckBox21 sequence.
        If Compatibility_cmd IsNot Nothing Then
            '値の取得
            Compatibility_cmd_value = DirectCast(Compatibility_cmd.GetValue(""), String)
        End If


        '**********************************************************
        'HKEY_CLASSES_ROOT\lnkfile\shellex\ContextMenuHandlers\Compatibility
        Dim Compatibility_lnk As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "lnkfile\shellex\ContextMenuHandlers\Compatibility", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim Compatibility_lnk_value As String = Nothing


        ' The lnkfile Compatibility handler, fourth in the CheckBox21 sequence.
        If Compatibility_lnk IsNot Nothing Then
            '値の取得
            Compatibility_lnk_value = DirectCast(Compatibility_lnk.GetValue(""), String)
        End If

        '**********************************************************

        'HKEY_CLASSES_ROOT\Msi.Package\shellex\ContextMenuHandlers\Compatibility
        Dim Compatibility_Msi_Pkg As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "Msi.Package\shellex\ContextMenuHandlers\Compatibility", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim Compatibility_Msi_Pkg_value As String = Nothing

        ' The Msi.Package Compatibility handler is compared last for CheckBox21.
        If Compatibility_Msi_Pkg IsNot Nothing Then
            '値の取得
            Compatibility_Msi_Pkg_value = DirectCast(Compatibility_Msi_Pkg.GetValue(""), String)
        End If

        '************************************************************************************************

        'bmp
        '--------------
        ' サブキーを開く
        '--------------
        Dim desktop_bmp As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "SystemFileAssociations\.bmp\Shell\setdesktopwallpaper", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim desktop_bmp_value As String = Nothing


        ' Eleven image extensions follow, and each reads the named value MultiSelectModel from its
        ' setdesktopwallpaper verb. All of them feed CheckBox22, so the last extension in the list
        ' whose value exists decides the box.
        If desktop_bmp IsNot Nothing Then
            '値の取得
            desktop_bmp_value = DirectCast(desktop_bmp.GetValue("MultiSelectModel"), String)
        End If

        'dib
        '--------------
        ' サブキーを開く
        '--------------
        Dim desktop_dib As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "SystemFileAssociations\.dib\Shell\setdesktopwallpaper", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim desktop_dib_value As String = Nothing


        ' The .dib extension. It reads the same named value as the other extensions for
        ' CheckBox22.
        If desktop_dib IsNot Nothing Then
            '値の取得
            desktop_dib_value = DirectCast(desktop_dib.GetValue("MultiSelectModel"), String)
        End If


        'gif
        '--------------
        ' サブキーを開く
        '--------------
        Dim desktop_gif As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "SystemFileAssociations\.gif\Shell\setdesktopwallpaper", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim desktop_gif_value As String = Nothing


        ' The .gif extension, read for CheckBox22.
        If desktop_gif IsNot Nothing Then
            '値の取得
            desktop_gif_value = DirectCast(desktop_gif.GetValue("MultiSelectModel"), String)
        End If

        'jfif
        '--------------
        ' サブキーを開く
        '--------------
        Dim desktop_jfif As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "SystemFileAssociations\.jfif\Shell\setdesktopwallpaper", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim desktop_jfif_value As String = Nothing


        ' The .jfif extension, read for CheckBox22.
        If desktop_jfif IsNot Nothing Then
            '値の取得
            desktop_jfif_value = DirectCast(desktop_jfif.GetValue("MultiSelectModel"), String)
        End If

        'jpe
        '--------------
        ' サブキーを開く
        '--------------
        Dim desktop_jpe As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "SystemFileAssociations\.jpe\Shell\setdesktopwallpaper", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim desktop_jpe_value As String = Nothing


        ' The .jpe extension, read for CheckBox22.
        If desktop_jpe IsNot Nothing Then
            '値の取得
            desktop_jpe_value = DirectCast(desktop_jpe.GetValue("MultiSelectModel"), String)

        End If

        'jpeg
        '--------------
        ' サブキーを開く
        '--------------
        Dim desktop_jpeg As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "SystemFileAssociations\.jpeg\Shell\setdesktopwallpaper", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim desktop_jpeg_value As String = Nothing


        ' The .jpeg extension, read for CheckBox22.
        If desktop_jpeg IsNot Nothing Then
            '値の取得
            desktop_jpeg_value = DirectCast(desktop_jpeg.GetValue("MultiSelectModel"), String)
        End If

        'jpg
        '--------------
        ' サブキーを開く
        '--------------
        Dim desktop_jpg As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "SystemFileAssociations\.jpg\Shell\setdesktopwallpaper", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim desktop_jpg_value As String = Nothing


        ' The .jpg extension, read for CheckBox22.
        If desktop_jpg IsNot Nothing Then
            '値の取得
            desktop_jpg_value = DirectCast(desktop_jpg.GetValue("MultiSelectModel"), String)
        End If

        'png
        '--------------
        ' サブキーを開く
        '--------------
        Dim desktop_png As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "SystemFileAssociations\.png\Shell\setdesktopwallpaper", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim desktop_png_value As String = Nothing


        ' The .png extension, read for CheckBox22.
        If desktop_png IsNot Nothing Then
            '値の取得
            desktop_png_value = DirectCast(desktop_png.GetValue("MultiSelectModel"), String)
        End If


        'tif
        '--------------
        ' サブキーを開く
        '--------------
        Dim desktop_tif As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "SystemFileAssociations\.tif\Shell\setdesktopwallpaper", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim desktop_tif_value As String = Nothing


        ' The .tif extension, read for CheckBox22.
        If desktop_tif IsNot Nothing Then
            '値の取得
            desktop_tif_value = DirectCast(desktop_tif.GetValue("MultiSelectModel"), String)
        End If


        'tiff
        '--------------
        ' サブキーを開く
        '--------------
        Dim desktop_tiff As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "SystemFileAssociations\.tiff\Shell\setdesktopwallpaper", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim desktop_tiff_value As String = Nothing


        ' The .tiff extension, read for CheckBox22.
        If desktop_tiff IsNot Nothing Then
            '値の取得
            desktop_tiff_value = DirectCast(desktop_tiff.GetValue("MultiSelectModel"), String)
        End If


        'wdp
        '--------------
        ' サブキーを開く
        '--------------
        Dim desktop_wdp As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "SystemFileAssociations\.wdp\Shell\setdesktopwallpaper", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim desktop_wdp_value As String = Nothing


        ' The .wdp extension is the last in the list, so a present value here decides CheckBox22
        ' on its own.
        If desktop_wdp IsNot Nothing Then
            '値の取得
            desktop_wdp_value = DirectCast(desktop_wdp.GetValue("MultiSelectModel"), String)
        End If


        ' HKEY_CLASSES_ROOT\DesktopBackground\Shell\Trash
        '--------------
        ' サブキーを開く
        '--------------
        Dim TrashCan As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "DesktopBackground\Shell\Trash", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim TrashCan_Value As String = Nothing

        ' The default value of the Trash verb is its Japanese menu label. CheckBox23 is ticked
        ' only when the label matches exactly.
        If TrashCan IsNot Nothing Then
            '値の取得
            TrashCan_Value = DirectCast(TrashCan.GetValue(""), String)
        End If


        ' HKEY_CLASSES_ROOT\Directory\Background\shell\User Folder
        '--------------
        ' サブキーを開く
        '--------------
        Dim UserFolder As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "Directory\Background\shell\User Folder", False)
        '--------------
        ' サブキーの値を取得する
        '--------------

        Dim UserFolder_value As String = Nothing

        ' The User Folder verb's default value is a label, and CheckBox24 compares it with a fixed
        ' Japanese text.
        If UserFolder IsNot Nothing Then
            '値の取得
            UserFolder_value = DirectCast(UserFolder.GetValue(""), String)
        End If

        ' HKEY_CLASSES_ROOT\AllFilesystemObjects\shellex\ContextMenuHandlers\CopyTo
        '--------------
        ' サブキーを開く
        '--------------
        Dim CopyTo As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "AllFilesystemObjects\shellex\ContextMenuHandlers\CopyTo", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim CopyTo_Value As String = Nothing


        ' The CopyTo handler's default value must equal one specific GUID for CheckBox25.
        If CopyTo IsNot Nothing Then
            '値の取得
            CopyTo_Value = DirectCast(CopyTo.GetValue(""), String)
        End If

        'HKEY_CLASSES_ROOT\AllFilesystemObjects\shellex\ContextMenuHandlers\MoveTo
        '--------------
        ' サブキーを開く
        '--------------
        Dim MoveTo As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "AllFilesystemObjects\shellex\ContextMenuHandlers\MoveTo", False)
        '--------------
        ' サブキーの値を取得する
        '--------------

        Dim MoveTo_Value As String = Nothing


        ' The MoveTo handler is compared with a GUID that differs from the CopyTo GUID. It decides
        ' CheckBox26.
        If MoveTo IsNot Nothing Then
            '値の取得
            MoveTo_Value = DirectCast(MoveTo.GetValue(""), String)
        End If

        '********************************************************************************
        'HKEY_CLASSES_ROOT\.library-ms\ShellNew　新規作成->ライブラリー
        Dim Library_ms As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        ".library-ms\ShellNew", False)


        'HKEY_CLASSES_ROOT\Folder\ShellNew  新規作成->フォルダー
        Dim Folder_ShellNew As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "Folder\ShellNew", False)


        'HKEY_CLASSES_ROOT\.lnk\ShellNew  新規作成->ショートカット
        Dim shortcut_ShellNew As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        ".lnk\ShellNew", False)


        'HKEY_CLASSES_ROOT\.contact\ShellNew
        Dim contact_ShellNew As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        ".contact\ShellNew", False)


        'HKEY_CLASSES_ROOT\Briefcase\ShellNew 新規作成->ブリーフケース
        Dim briefcase_ShellNew As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "Briefcase\ShellNew", False)


        'HKEY_CLASSES_ROOT\.jnt\jntfile\ShellNew  jntファイル（OneNoteのタスクノートブックファイル）
        Dim jntfile_ShellNew As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        ".jnt\jntfile\ShellNew", False)

        'HKEY_CLASSES_ROOT\.txt\ShellNew  新規作成->テキストドキュメント
        Dim TXTfile_ShellNew As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        ".txt\ShellNew", False)

        'HKEY_CLASSES_ROOT\.bmp\ShellNew  新規作成->ビットマップ イメージ
        Dim BMPfile_ShellNew As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        ".bmp\ShellNew", False)


        'HKEY_CLASSES_ROOT\.zip\CompressedFolder\ShellNew  新規作成->圧縮 (zip 形式) フォルダー
        Dim ZipFolder_shellNew As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        ".zip\CompressedFolder\ShellNew", False)

        'HKEY_CLASSES_ROOT\AllFilesystemObjects\shell\Moveup
        Dim Moveup_shell As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "AllFilesystemObjects\shell\Moveup", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim Moveup_shell_value As String = Nothing


        ' The Moveup verb's default value is its label. CheckBox36 needs an exact match with a
        ' Japanese text.
        If Moveup_shell IsNot Nothing Then
            '値の取得
            Moveup_shell_value = DirectCast(Moveup_shell.GetValue(""), String)
        End If

        '--------------
        ' サブキーを開く
        'Copyup
        '--------------
        Dim Copyup_shell As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "AllFilesystemObjects\shell\Copyup", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim Copyup_shell_value As String = Nothing


        ' The Copyup verb's default label is compared for CheckBox37.
        If Copyup_shell IsNot Nothing Then
            '値の取得
            Copyup_shell_value = DirectCast(Copyup_shell.GetValue(""), String)
        End If


        'HKEY_CLASSES_ROOT\AllFilesystemObjects\shell\selectall
        Dim selectall_shell As RegistryKey = Registry.ClassesRoot.OpenSubKey(
        "AllFilesystemObjects\shell\selectall", False)
        '--------------
        ' サブキーの値を取得する
        '--------------
        Dim selectall_shell_value As String = Nothing


        ' The selectall verb's default label, including its access-key marker, decides CheckBox38.
        If selectall_shell IsNot Nothing Then
            '値の取得
            selectall_shell_value = DirectCast(selectall_shell.GetValue(""), String)
        End If


        '--------------
        ' サブキーを閉じる
        '--------------
        For Each subKey As RegistryKey In {shutdown, restart, logoff, lock, hibernate, open_with,
            sharing_file, sharing_drive, sharing_folder, security, security_dir, library,
            sendto_all_file, taskband_pin, start_menu_pin, CopyAsPathMenu,
            opennewprocess, opennewwindow, shellex_New, cmd_Directory_shell,
            cmd_Directory_Background_shell, cmd_Drive_shell, OpenContainingFolderMenu,
            runasuser_batfile, runasuser_cmdfile, runasuser_exefile, runasuser_mscfile,
            runasuser_msi_pkg, runas_bat, runas_exe, runas_cmd, runas_cpl, runas_msc,
            Compatibility_exe, Compatibility_bat, Compatibility_cmd, Compatibility_lnk,
            Compatibility_Msi_Pkg, desktop_bmp, desktop_dib, desktop_gif, desktop_jfif,
            desktop_jpe, desktop_jpeg, desktop_jpg, desktop_png, desktop_tif, desktop_tiff,
            desktop_wdp, TrashCan, UserFolder, CopyTo, MoveTo, Library_ms, Folder_ShellNew,
            shortcut_ShellNew, contact_ShellNew, briefcase_ShellNew, jntfile_ShellNew,
            TXTfile_ShellNew, BMPfile_ShellNew, ZipFolder_shellNew, Moveup_shell, Copyup_shell,
            selectall_shell}
            ' The array holds every key opened above, and any of them may be Nothing, which is why
            ' each one is tested before Close. Closing here is safe for what follows, because
            ' every string needed was already copied out. The ShellNew checks below only test
            ' whether the variable is Nothing, and a closed key object still passes that test.
            If subKey IsNot Nothing Then subKey.Close()
        Next

        ' Each value-based check below has three outcomes. Nothing leaves the box untouched, an
        ' exact match ticks it, and any other text unticks it.
        If shutdown_Value IsNot Nothing Then
            ' The comparison is an exact string match. For example, "shutdown.exe -s -t 0", with a
            ' single zero, or any extra space would untick CheckBox1.
            If shutdown_Value = "shutdown.exe -s -t 00" Then
                CheckBox1.Checked = True
            Else
                CheckBox1.Checked = False
            End If
        End If


        If restart_Value IsNot Nothing Then
            ' An exact match with the restart command line ticks CheckBox2, and any other text
            ' unticks it.
            If restart_Value = "shutdown.exe -r -t 00" Then
                CheckBox2.Checked = True
            Else
                CheckBox2.Checked = False
            End If
        End If


        If logoff_Value IsNot Nothing Then
            ' The logoff command line has no timeout argument, and the value must match it exactly
            ' to tick CheckBox3.
            If logoff_Value = "shutdown.exe -l" Then
                CheckBox3.Checked = True
            Else
                CheckBox3.Checked = False
            End If
        End If


        If lock_Value IsNot Nothing Then
            ' The lock command must match exactly, including the comma with no space, to tick
            ' CheckBox4.
            If lock_Value = "Rundll32.exe User32.dll,LockWorkStation" Then
                CheckBox4.Checked = True
            Else
                CheckBox4.Checked = False
            End If
        End If


        If hibernate_Value IsNot Nothing Then
            ' An exact match on the hibernate command ticks CheckBox5.
            If hibernate_Value = "rundll32.exe PowrProf.dll,SetSuspendState" Then
                CheckBox5.Checked = True
            Else
                CheckBox5.Checked = False
            End If
        End If

        If open_with_Value IsNot Nothing Then
            ' The GUID is matched as text, so braces and letter case must match what is stored.
            If open_with_Value = "{09799AFB-AD67-11d1-ABCD-00C04FC30936}" Then
                CheckBox6.Checked = True
            Else
                CheckBox6.Checked = False
            End If
        End If

        If sharing_file_Value IsNot Nothing Then
            ' Example for CheckBox7: the file value matches (True), the drive key is absent
            ' (skipped), and the folder value holds other text (False). The final state is
            ' unticked.
            If sharing_file_Value = "{f81e9010-6ea4-11ce-a7ff-00aa003ca9f6}" Then
                CheckBox7.Checked = True
            Else
                CheckBox7.Checked = False
            End If
        End If

        If sharing_drive_Value IsNot Nothing Then
            ' The drive value overrides the file result whenever it is present.
            If sharing_drive_Value = "{f81e9010-6ea4-11ce-a7ff-00aa003ca9f6}" Then
                CheckBox7.Checked = True
            Else
                CheckBox7.Checked = False
            End If
        End If

        If sharing_folder_Value IsNot Nothing Then
            ' The folder value has the final say on CheckBox7 whenever it is present.
            If sharing_folder_Value = "{f81e9010-6ea4-11ce-a7ff-00aa003ca9f6}" Then
                CheckBox7.Checked = True
            Else
                CheckBox7.Checked = False
            End If
        End If

        If library_Value IsNot Nothing Then
            ' CheckBox9 is ticked only for this exact GUID string.
            If library_Value = "{3dad6c5d-2167-4cae-9914-f99e41c12cfa}" Then
                CheckBox9.Checked = True
            Else
                CheckBox9.Checked = False
            End If
        End If


        If sendto_all_file_Value IsNot Nothing Then
            ' The SendTo GUID must match exactly, uppercase letters included, to tick CheckBox10.
            If sendto_all_file_Value = "{7BA4C740-9E81-11CF-99D3-00AA004AE837}" Then
                CheckBox10.Checked = True
            Else
                CheckBox10.Checked = False
            End If
        End If

        If taskband_pin_Value IsNot Nothing Then
            ' The check is on plain text, not a GUID.
            If taskband_pin_Value = "Taskband Pin" Then
                CheckBox11.Checked = True
            Else
                CheckBox11.Checked = False
            End If
        End If


        If start_menu_pin_Value IsNot Nothing Then
            ' The check is on plain text, not a GUID.
            If start_menu_pin_Value = "Start Menu Pin" Then
                CheckBox12.Checked = True
            Else
                CheckBox12.Checked = False
            End If
        End If


        If CopyAsPathMenu_Value IsNot Nothing Then
            ' The copy-as-path GUID decides CheckBox13.
            If CopyAsPathMenu_Value = "{f3d06e7c-1e45-4a26-847e-f9fcdee59be0}" Then
                CheckBox13.Checked = True
            Else
                CheckBox13.Checked = False
            End If
        End If

        If opennewprocess_Value IsNot Nothing Then
            ' This compares the ExplorerHost named value read earlier, not a default value.
            If opennewprocess_Value = "{ceff45ee-c862-41de-aee2-a022c81eda92}" Then
                CheckBox14.Checked = True
            Else
                CheckBox14.Checked = False
            End If
        End If

        If opennewwindow_Value IsNot Nothing Then
            ' This compares the DelegateExecute named value read earlier.
            If opennewwindow_Value = "{11dbb47c-a525-400b-9e80-a54615a090c0}" Then
                CheckBox15.Checked = True
            Else
                CheckBox15.Checked = False
            End If
        End If

        If shellex_New_value IsNot Nothing Then
            ' The New handler GUID decides CheckBox16.
            If shellex_New_value = "{D969A300-E7FF-11d0-A93B-00A0C90F2719}" Then
                CheckBox16.Checked = True
            Else
                CheckBox16.Checked = False
            End If
        End If

        If cmd_Directory_shell_value IsNot Nothing Then
            ' The expected text is a resource reference string, compared as plain text.
            If cmd_Directory_shell_value = "@shell32.dll,-8506" Then
                CheckBox17.Checked = True
            Else
                CheckBox17.Checked = False
            End If
        End If

        If cmd_Directory_Background_shell_value IsNot Nothing Then
            ' The background result replaces the Directory result when present.
            If cmd_Directory_Background_shell_value = "@shell32.dll,-8506" Then
                CheckBox17.Checked = True
            Else
                CheckBox17.Checked = False
            End If
        End If

        If cmd_Drive_shell_value IsNot Nothing Then
            ' The Drive result is final for CheckBox17 when present.
            If cmd_Drive_shell_value = "@shell32.dll,-8506" Then
                CheckBox17.Checked = True
            Else
                CheckBox17.Checked = False
            End If
        End If

        If OpenContainingFolderMenu_Value IsNot Nothing Then
            ' The .lnk handler GUID decides CheckBox18.
            If OpenContainingFolderMenu_Value = "{37ea3a21-7493-4208-a011-7f9ea79ce9f5}" Then
                CheckBox18.Checked = True
            Else
                CheckBox18.Checked = False
            End If
        End If

        If runasuser_batfile_Value IsNot Nothing Then
            ' All five runasuser checks test the same string and write CheckBox19 in turn.
            If runasuser_batfile_Value = "@shell32.dll,-50944" Then
                CheckBox19.Checked = True
            Else
                CheckBox19.Checked = False
            End If
        End If


        If runasuser_cmdfile_Value IsNot Nothing Then
            ' Overrides the batfile result when the cmdfile value exists.
            If runasuser_cmdfile_Value = "@shell32.dll,-50944" Then
                CheckBox19.Checked = True
            Else
                CheckBox19.Checked = False
            End If
        End If

        If runasuser_exefile_Value IsNot Nothing Then
            ' Overrides the earlier runasuser results when the exefile value exists.
            If runasuser_exefile_Value = "@shell32.dll,-50944" Then
                CheckBox19.Checked = True
            Else
                CheckBox19.Checked = False
            End If
        End If

        If runasuser_mscfile_Value IsNot Nothing Then
            ' Overrides the earlier runasuser results when the mscfile value exists.
            If runasuser_mscfile_Value = "@shell32.dll,-50944" Then
                CheckBox19.Checked = True
            Else
                CheckBox19.Checked = False
            End If
        End If

        If runasuser_msi_pkg_Value IsNot Nothing Then
            ' The Msi.Package result is final for CheckBox19 when present.
            If runasuser_msi_pkg_Value = "@shell32.dll,-50944" Then
                CheckBox19.Checked = True
            Else
                CheckBox19.Checked = False
            End If
        End If

        If runas_bat_value IsNot Nothing Then
            ' HasLUAShield is tested for being present and empty. A present but empty value ticks
            ' CheckBox20, any text unticks it, and a missing value leaves it alone.
            If runas_bat_value = "" Then
                CheckBox20.Checked = True
            Else
                CheckBox20.Checked = False
            End If
        End If


        If runas_exe_value IsNot Nothing Then
            ' Same empty-value rule. This result overrides the batfile one.
            If runas_exe_value = "" Then
                CheckBox20.Checked = True
            Else
                CheckBox20.Checked = False
            End If
        End If


        If runas_cmd_value IsNot Nothing Then
            ' Same rule, and this result overrides the earlier ones.
            If runas_cmd_value = "" Then
                CheckBox20.Checked = True
            Else
                CheckBox20.Checked = False
            End If
        End If

        If runas_cpl_value IsNot Nothing Then
            ' Same rule, applied to cplfile.
            If runas_cpl_value = "" Then
                CheckBox20.Checked = True
            Else
                CheckBox20.Checked = False
            End If
        End If

        If runas_msc_value IsNot Nothing Then
            ' The mscfile result is final for CheckBox20 when its value exists.
            If runas_msc_value = "" Then
                CheckBox20.Checked = True
            Else
                CheckBox20.Checked = False
            End If
        End If

        If Compatibility_exe_value IsNot Nothing Then
            ' All five Compatibility checks compare against the same GUID.
            If Compatibility_exe_value = "{1d27f844-3a1f-4410-85ac-14651078412d}" Then
                CheckBox21.Checked = True
            Else
                CheckBox21.Checked = False
            End If
        End If

        If Compatibility_bat_value IsNot Nothing Then
            ' Overrides the exefile result when present.
            If Compatibility_bat_value = "{1d27f844-3a1f-4410-85ac-14651078412d}" Then
                CheckBox21.Checked = True
            Else
                CheckBox21.Checked = False
            End If
        End If

        If Compatibility_cmd_value IsNot Nothing Then
            ' Overrides the earlier Compatibility results when present.
            If Compatibility_cmd_value = "{1d27f844-3a1f-4410-85ac-14651078412d}" Then
                CheckBox21.Checked = True
            Else
                CheckBox21.Checked = False
            End If
        End If

        If Compatibility_lnk_value IsNot Nothing Then
            ' Overrides the earlier Compatibility results when present.
            If Compatibility_lnk_value = "{1d27f844-3a1f-4410-85ac-14651078412d}" Then
                CheckBox21.Checked = True
            Else
                CheckBox21.Checked = False
            End If
        End If

        If Compatibility_Msi_Pkg_value IsNot Nothing Then
            ' The Msi.Package result is final for CheckBox21 when present.
            If Compatibility_Msi_Pkg_value = "{1d27f844-3a1f-4410-85ac-14651078412d}" Then
                CheckBox21.Checked = True
            Else
                CheckBox21.Checked = False
            End If
        End If

        If desktop_bmp_value IsNot Nothing Then
            ' All eleven CheckBox22 checks expect the same MultiSelectModel text.
            If desktop_bmp_value = "Player" Then
                CheckBox22.Checked = True
            Else
                CheckBox22.Checked = False
            End If
        End If

        If desktop_dib_value IsNot Nothing Then
            ' Overrides the .bmp result when present.
            If desktop_dib_value = "Player" Then
                CheckBox22.Checked = True
            Else
                CheckBox22.Checked = False
            End If
        End If

        If desktop_gif_value IsNot Nothing Then
            ' Overrides the earlier results when present.
            If desktop_gif_value = "Player" Then
                CheckBox22.Checked = True
            Else
                CheckBox22.Checked = False
            End If
        End If

        If desktop_jfif_value IsNot Nothing Then
            ' Overrides the earlier results when present.
            If desktop_jfif_value = "Player" Then
                CheckBox22.Checked = True
            Else
                CheckBox22.Checked = False
            End If
        End If

        If desktop_jpe_value IsNot Nothing Then
            ' Overrides the earlier results when present.
            If desktop_jpe_value = "Player" Then
                CheckBox22.Checked = True
            Else
                CheckBox22.Checked = False
            End If
        End If

        If desktop_jpeg_value IsNot Nothing Then
            ' Overrides the earlier results when present.
            If desktop_jpeg_value = "Player" Then
                CheckBox22.Checked = True
            Else
                CheckBox22.Checked = False
            End If
        End If

        If desktop_jpg_value IsNot Nothing Then
            ' Overrides the earlier results when present.
            If desktop_jpg_value = "Player" Then
                CheckBox22.Checked = True
            Else
                CheckBox22.Checked = False
            End If
        End If

        If desktop_png_value IsNot Nothing Then
            ' Overrides the earlier results when present.
            If desktop_png_value = "Player" Then
                CheckBox22.Checked = True
            Else
                CheckBox22.Checked = False
            End If
        End If

        If desktop_tif_value IsNot Nothing Then
            ' Overrides the earlier results when present.
            If desktop_tif_value = "Player" Then
                CheckBox22.Checked = True
            Else
                CheckBox22.Checked = False
            End If
        End If

        If desktop_tiff_value IsNot Nothing Then
            ' Overrides the earlier results when present.
            If desktop_tiff_value = "Player" Then
                CheckBox22.Checked = True
            Else
                CheckBox22.Checked = False
            End If
        End If


        If desktop_wdp_value IsNot Nothing Then
            ' The .wdp result is final for CheckBox22 whenever its value exists.
            If desktop_wdp_value = "Player" Then
                CheckBox22.Checked = True
            Else
                CheckBox22.Checked = False
            End If
        End If

        If TrashCan_Value IsNot Nothing Then
            ' The expected label includes the access-key marker "(&B)" and full-width text, so a
            ' label without it unticks CheckBox23.
            If TrashCan_Value = "ごみ箱を空にする(&B)" Then
                CheckBox23.Checked = True
            Else
                CheckBox23.Checked = False
            End If
        End If

        If UserFolder_value IsNot Nothing Then
            ' The label must match exactly, including its "(&0)" access-key suffix.
            If UserFolder_value = "ユーザーフォルダー(&0)" Then
                CheckBox24.Checked = True
            Else
                CheckBox24.Checked = False
            End If
        End If

        If CopyTo_Value IsNot Nothing Then
            ' This GUID differs from the MoveTo GUID below by one digit, so the two must not be
            ' swapped.
            If CopyTo_Value = "{C2FBB630-2971-11D1-A18C-00C04FD75D13}" Then
                CheckBox25.Checked = True
            Else
                CheckBox25.Checked = False
            End If
        End If

        If MoveTo_Value IsNot Nothing Then
            ' The MoveTo handler GUID decides CheckBox26.
            If MoveTo_Value = "{C2FBB631-2971-11D1-A18C-00C04FD75D13}" Then
                CheckBox26.Checked = True
            Else
                CheckBox26.Checked = False
            End If
        End If

        If Library_ms IsNot Nothing Then
            ' The presence-only checks from here to CheckBox35 assign in both branches. Unlike the
            ' value-based boxes, these always end in a defined state, whatever the designer
            ' default was.
            CheckBox27.Checked = True
        Else
            CheckBox27.Checked = False
        End If

        If Folder_ShellNew IsNot Nothing Then
            ' A present Folder\ShellNew key ticks CheckBox28, and an absent one unticks it.
            CheckBox28.Checked = True
        Else
            CheckBox28.Checked = False
        End If

        If shortcut_ShellNew IsNot Nothing Then
            ' A present .lnk\ShellNew key ticks CheckBox29.
            CheckBox29.Checked = True
        Else
            CheckBox29.Checked = False
        End If

        If contact_ShellNew IsNot Nothing Then
            ' A present .contact\ShellNew key ticks CheckBox30.
            CheckBox30.Checked = True
        Else
            CheckBox30.Checked = False
        End If


        If briefcase_ShellNew IsNot Nothing Then
            ' A present Briefcase\ShellNew key ticks CheckBox31.
            CheckBox31.Checked = True
        Else
            CheckBox31.Checked = False
        End If


        If jntfile_ShellNew IsNot Nothing Then
            ' A present key at the nested path .jnt\jntfile\ShellNew ticks CheckBox32.
            CheckBox32.Checked = True
        Else
            CheckBox32.Checked = False
        End If


        If TXTfile_ShellNew IsNot Nothing Then
            ' A present .txt\ShellNew key ticks CheckBox33.
            CheckBox33.Checked = True
        Else
            CheckBox33.Checked = False
        End If

        If BMPfile_ShellNew IsNot Nothing Then
            ' A present .bmp\ShellNew key ticks CheckBox34.
            CheckBox34.Checked = True
        Else
            CheckBox34.Checked = False
        End If


        If ZipFolder_shellNew IsNot Nothing Then
            ' The path is nested under a ProgID subkey of .zip, and a present key ticks
            ' CheckBox35.
            CheckBox35.Checked = True
        Else
            CheckBox35.Checked = False
        End If

        If Moveup_shell_value IsNot Nothing Then
            ' The Moveup label must match the Japanese text exactly.
            If Moveup_shell_value = "ファイル等を上の階層に移動" Then
                CheckBox36.Checked = True
            Else
                CheckBox36.Checked = False
            End If
        End If

        If Copyup_shell_value IsNot Nothing Then
            ' The Copyup label must match exactly. It differs from the Moveup label only in its
            ' last word.
            If Copyup_shell_value = "ファイル等を上の階層にコピー" Then
                CheckBox37.Checked = True
            Else
                CheckBox37.Checked = False
            End If
        End If

        If selectall_shell_value IsNot Nothing Then
            ' The label must match exactly, including the "(&A)" access-key suffix.
            If selectall_shell_value = "すべて選択(&A)" Then
                CheckBox38.Checked = True
            Else
                CheckBox38.Checked = False
            End If
        End If

    End Sub

End Class
