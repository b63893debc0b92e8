' Toggles Windows Explorer right-click menu entries for several file classes by writing and
' deleting keys under HKEY_CLASSES_ROOT whenever one of three check boxes changes. Each handler
' writes a fixed set of keys when its box becomes checked and deletes the same key trees when the
' box is cleared, so the box state and the registry are meant to move together. The handlers share
' no state besides the registry and each works on its own subkeys: shell\runasuser, shell\runas,
' and shellex\ContextMenuHandlers\Compatibility. The calls can throw if the process lacks write
' access to HKEY_CLASSES_ROOT.
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that the Handles clauses below can bind to their CheckedChanged
    ''' events; each box drives exactly one handler.
    ''' </summary>
    Friend WithEvents CheckBox19 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox20 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox21 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Adds or removes a runasuser verb for the batfile, cmdfile, exefile, mscfile and Msi.Package
    ''' classes. Every class gets the same four values, so supporting another class means copying
    ''' one block and changing its class name.
    ''' </summary>
    Private Sub CheckBox19_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox19.CheckedChanged
        ' CheckedChanged fires on every change of Checked, including a change made from code, so
        ' setting the box programmatically also writes or deletes these keys.
        If CheckBox19.Checked = True Then

            Dim regkey As RegistryKey

            ' CreateSubKey opens the key if it already exists and creates it otherwise. Reopening
            ' the same path for each value is therefore harmless, and checking the box again just
            ' overwrites the same values. The empty value name targets the key's default value,
            ' which the shell shows as the verb's text.
            regkey = Registry.ClassesRoot.CreateSubKey("batfile\shell\runasuser")
            regkey.SetValue("", "@shell32.dll,-50944")
            regkey.Close()

            regkey = Registry.ClassesRoot.CreateSubKey("batfile\shell\runasuser")
            ' Extended needs no data, because its presence alone is what counts: it keeps the verb
            ' off the normal menu so that it appears only on a Shift+right-click.
            regkey.SetValue("Extended", "")
            regkey.Close()

            regkey = Registry.ClassesRoot.CreateSubKey("batfile\shell\runasuser")
            regkey.SetValue("SuppressionPolicyEx", "{F211AA05-D4DF-4370-A2A0-9F19C09756A7}")
            regkey.Close()

            ' The command subkey holds a DelegateExecute class identifier instead of a command
            ' line, so the shell hands the verb to that COM object rather than starting a program
            ' itself.
            regkey = Registry.ClassesRoot.CreateSubKey("batfile\shell\runasuser\command")
            regkey.SetValue("DelegateExecute", "{ea72d00e-4960-42fa-ba92-7792a7944c1d}")
            regkey.Close()


            ' This block makes the same four writes as the batfile block; only the file class name
            ' differs.
            regkey = Registry.ClassesRoot.CreateSubKey("cmdfile\shell\runasuser")
            regkey.SetValue("", "@shell32.dll,-50944")
            regkey.Close()

            regkey = Registry.ClassesRoot.CreateSubKey("cmdfile\shell\runasuser")
            regkey.SetValue("Extended", "")
            regkey.Close()

            regkey = Registry.ClassesRoot.CreateSubKey("cmdfile\shell\runasuser")
            regkey.SetValue("SuppressionPolicyEx", "{F211AA05-D4DF-4370-A2A0-9F19C09756A7}")
            regkey.Close()

            regkey = Registry.ClassesRoot.CreateSubKey("cmdfile\shell\runasuser\command")
            regkey.SetValue("DelegateExecute", "{ea72d00e-4960-42fa-ba92-7792a7944c1d}")
            regkey.Close()


            regkey = Registry.ClassesRoot.CreateSubKey("exefile\shell\runasuser")
            regkey.SetValue("", "@shell32.dll,-50944")
            regkey.Close()

            regkey = Registry.ClassesRoot.CreateSubKey("exefile\shell\runasuser")
            regkey.SetValue("Extended", "")
            regkey.Close()

            regkey = Registry.ClassesRoot.CreateSubKey("exefile\shell\runasuser")
            regkey.SetValue("SuppressionPolicyEx", "{F211AA05-D4DF-4370-A2A0-9F19C09756A7}")
            regkey.Close()

            regkey = Registry.ClassesRoot.CreateSubKey("exefile\shell\runasuser\command")
            regkey.SetValue("DelegateExecute", "{ea72d00e-4960-42fa-ba92-7792a7944c1d}")
            regkey.Close()


            regkey = Registry.ClassesRoot.CreateSubKey("mscfile\shell\runasuser")
            regkey.SetValue("", "@shell32.dll,-50944")
            regkey.Close()

            regkey = Registry.ClassesRoot.CreateSubKey("mscfile\shell\runasuser")
            regkey.SetValue("Extended", "")
            regkey.Close()

            regkey = Registry.ClassesRoot.CreateSubKey("mscfile\shell\runasuser")
            regkey.SetValue("SuppressionPolicyEx", "{F211AA05-D4DF-4370-A2A0-9F19C09756A7}")
            regkey.Close()

            regkey = Registry.ClassesRoot.CreateSubKey("mscfile\shell\runasuser\command")
            regkey.SetValue("DelegateExecute", "{ea72d00e-4960-42fa-ba92-7792a7944c1d}")
            regkey.Close()


            '下記はインストーラーなど向けですので右クリックメニューにバッチファイルなどを追加したい方は
            'レジストリ関連を全て削除してお使いください。
            regkey = Registry.ClassesRoot.CreateSubKey("Msi.Package\shell\runasuser")
            regkey.SetValue("", "@shell32.dll,-50944")
            regkey.Close()

            regkey = Registry.ClassesRoot.CreateSubKey("Msi.Package\shell\runasuser")
            regkey.SetValue("Extended", "")
            regkey.Close()

            regkey = Registry.ClassesRoot.CreateSubKey("Msi.Package\shell\runasuser")
            regkey.SetValue("SuppressionPolicyEx", "{F211AA05-D4DF-4370-A2A0-9F19C09756A7}")
            regkey.Close()

            regkey = Registry.ClassesRoot.CreateSubKey("Msi.Package\shell\runasuser\command")
            regkey.SetValue("DelegateExecute", "{ea72d00e-4960-42fa-ba92-7792a7944c1d}")
            regkey.Close()
        Else
            Dim regkey As RegistryKey
            'バッチファイルからユーザー権限で起動
            regkey = Registry.ClassesRoot.OpenSubKey("batfile\shell\runasuser", True)
            ' DeleteSubKeyTree also removes the command subkey, which clears every value written
            ' in the checked branch. A key that is already missing is skipped, so the file types
            ' after it are still cleared.
            Registry.ClassesRoot.DeleteSubKeyTree("batfile\shell\runasuser", False)
            If regkey IsNot Nothing Then regkey.Close()

            'コマンドプロンプトファイルからユーザー権限で起動
            regkey = Registry.ClassesRoot.OpenSubKey("cmdfile\shell\runasuser", True)
            Registry.ClassesRoot.DeleteSubKeyTree("cmdfile\shell\runasuser", False)
            If regkey IsNot Nothing Then regkey.Close()

            '実行ファイルからユーザー権限で起動
            regkey = Registry.ClassesRoot.OpenSubKey("exefile\shell\runasuser", True)
            Registry.ClassesRoot.DeleteSubKeyTree("exefile\shell\runasuser", False)
            If regkey IsNot Nothing Then regkey.Close()

            'コントロールパネルファイルからユーザー権限で起動
            regkey = Registry.ClassesRoot.OpenSubKey("mscfile\shell\runasuser", True)
            Registry.ClassesRoot.DeleteSubKeyTree("mscfile\shell\runasuser", False)
            If regkey IsNot Nothing Then regkey.Close()


            '下記はインストーラーなど向けですので右クリックメニューにバッチファイルなどを追加したい方は
            'レジストリ関連を全て削除してお使いください。
            'インストーラーからユーザー権限で起動
            regkey = Registry.ClassesRoot.OpenSubKey("Msi.Package\shell\runasuser", True)
            Registry.ClassesRoot.DeleteSubKeyTree("Msi.Package\shell\runasuser", False)
            If regkey IsNot Nothing Then regkey.Close()
        End If


    End Sub

    ''' <summary>
    ''' Adds or removes a runas verb for the batfile, exefile, cmdfile, cplfile and mscfile classes.
    ''' Unlike the runasuser handler, each command subkey holds a real command line in its default
    ''' value. In that command line, %1 becomes the chosen file's path and %* becomes any further
    ''' arguments.
    ''' </summary>
    Private Sub CheckBox20_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox20.CheckedChanged
        If CheckBox20.Checked = True Then
            Dim regkey As RegistryKey
            'バッチファイルから管理者として起動
            regkey = Registry.ClassesRoot.CreateSubKey("batfile\shell\runas")
            ' Like Extended, HasLUAShield only needs to exist; it asks the shell to draw the
            ' elevation shield icon beside the verb.
            regkey.SetValue("HasLUAShield", "")
            regkey.Close()

            regkey = Registry.ClassesRoot.CreateSubKey("batfile\shell\runas\command")
            ' In a VB string literal a doubled quote yields one quote, so the stored text is
            ' %SystemRoot%\System32\cmd.exe /C "%1" %*. Quoting %1 keeps a path that contains
            ' spaces as a single argument. ExpandString stores %SystemRoot% unexpanded, so it is
            ' resolved only when the command runs.
            regkey.SetValue("", "%SystemRoot%\System32\cmd.exe /C ""%1"" %*", RegistryValueKind.ExpandString)
            regkey.Close()


            '実行ファイルから管理者として起動
            regkey = Registry.ClassesRoot.CreateSubKey("exefile\shell\runas")
            regkey.SetValue("HasLUAShield", "")
            regkey.Close()

            regkey = Registry.ClassesRoot.CreateSubKey("exefile\shell\runas\command")
            ' Executables run directly, so the command is just the quoted path plus arguments. It
            ' is stored as a plain string because it contains no environment variable.
            regkey.SetValue("", """%1"" %*")
            regkey.Close()

            regkey = Registry.ClassesRoot.CreateSubKey("exefile\shell\runas\command")
            ' IsolatedCommand repeats the same command line under a second value name on the same
            ' command key.
            regkey.SetValue("IsolatedCommand", """%1"" %*")
            regkey.Close()

            'コマンドプロンプトファイルから管理者として起動
            regkey = Registry.ClassesRoot.CreateSubKey("cmdfile\shell\runas")
            regkey.SetValue("HasLUAShield", "")
            regkey.Close()

            regkey = Registry.ClassesRoot.CreateSubKey("cmdfile\shell\runas\command")
            regkey.SetValue("", "%SystemRoot%\System32\cmd.exe /C ""%1"" %*", RegistryValueKind.ExpandString)
            regkey.Close()


            'コントロールパネルファイルから管理者として起動
            regkey = Registry.ClassesRoot.CreateSubKey("cplfile\shell\runas")
            regkey.SetValue("HasLUAShield", "")
            regkey.Close()

            regkey = Registry.ClassesRoot.CreateSubKey("cplfile\shell\runas\command")
            ' Control panel items are launched through rundll32 with the Control_RunDLLAsUser
            ' entry point. The stored text ends in "%1",%* with a comma, not a space, before the
            ' arguments.
            regkey.SetValue("", "%SystemRoot%\System32\rundll32.exe shell32.dll,Control_RunDLLAsUser ""%1"",%*", RegistryValueKind.ExpandString)
            regkey.Close()


            'コントロールパネルファイル(*.msc)を管理者として実行
            regkey = Registry.ClassesRoot.CreateSubKey("mscfile\shell\RunAs")
            regkey.SetValue("HasLUAShield", "")
            regkey.Close()

            regkey = Registry.ClassesRoot.CreateSubKey("mscfile\shell\RunAs\command")
            regkey.SetValue("", "%SystemRoot%\system32\mmc.exe ""%1"" %*", RegistryValueKind.ExpandString)
            regkey.Close()
        Else
            ' Deleting a class's runas tree removes HasLUAShield and the command subkey together,
            ' which reverses that class's writes in a single call.
            Dim regkey As RegistryKey
            'バッチファイルから管理者として起動
            regkey = Registry.ClassesRoot.OpenSubKey("batfile\shell\runas", True)
            Registry.ClassesRoot.DeleteSubKeyTree("batfile\shell\runas")
            regkey.Close()

            '実行ファイルから管理者として起動
            regkey = Registry.ClassesRoot.OpenSubKey("exefile\shell\runas", True)
            Registry.ClassesRoot.DeleteSubKeyTree("exefile\shell\runas")
            regkey.Close()

            'コマンドプロンプトファイルから管理者として起動
            regkey = Registry.ClassesRoot.OpenSubKey("cmdfile\shell\runas", True)
            Registry.ClassesRoot.DeleteSubKeyTree("cmdfile\shell\runas")
            regkey.Close()

            'コントロールパネルファイルから管理者として起動
            regkey = Registry.ClassesRoot.OpenSubKey("cplfile\shell\runas", True)
            Registry.ClassesRoot.DeleteSubKeyTree("cplfile\shell\runas")
            regkey.Close()

            'コントロールパネルファイル(*.msc)を管理者として実行
            regkey = Registry.ClassesRoot.OpenSubKey("mscfile\shell\RunAs", True)
            Registry.ClassesRoot.DeleteSubKeyTree("mscfile\shell\RunAs")
            regkey.Close()
        End If

    End Sub

    ''' <summary>
    ''' Registers or unregisters the same context menu handler class identifier under
    ''' shellex\ContextMenuHandlers\Compatibility for exefile, batfile, cmdfile, lnkfile and
    ''' Msi.Package. The shell then loads that handler when it builds the right-click menu for those
    ''' types.
    ''' </summary>
    Private Sub CheckBox21_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox21.CheckedChanged
        If CheckBox21.Checked = True Then

            Dim regkey As RegistryKey
            '実行ファイルに互換性のトラブルシュートを追加
            regkey = Registry.ClassesRoot.CreateSubKey("exefile\shellex\ContextMenuHandlers\Compatibility")
            regkey.SetValue("", "{1d27f844-3a1f-4410-85ac-14651078412d}")
            regkey.Close()

            'バッチファイルに互換性のトラブルシュートを追加
            regkey = Registry.ClassesRoot.CreateSubKey("batfile\ShellEx\ContextMenuHandlers\Compatibility")
            regkey.SetValue("", "{1d27f844-3a1f-4410-85ac-14651078412d}")
            regkey.Close()

            'コマンドプロンプトファイルに互換性のトラブルシュートを追加
            regkey = Registry.ClassesRoot.CreateSubKey("cmdfile\ShellEx\ContextMenuHandlers\Compatibility")
            regkey.SetValue("", "{1d27f844-3a1f-4410-85ac-14651078412d}")
            regkey.Close()

            'ショートカットファイルに互換性のトラブルシュートを追加
            regkey = Registry.ClassesRoot.CreateSubKey("lnkfile\shellex\ContextMenuHandlers\Compatibility")
            regkey.SetValue("", "{1d27f844-3a1f-4410-85ac-14651078412d}")
            regkey.Close()

            'インストーラーに互換性のトラブルシュートを追加
            regkey = Registry.ClassesRoot.CreateSubKey("Msi.Package\shellex\ContextMenuHandlers\Compatibility")
            regkey.SetValue("", "{1d27f844-3a1f-4410-85ac-14651078412d}")
            regkey.Close()
        Else
            ' Each delete removes only the Compatibility entry, so any other handlers registered
            ' under the same ContextMenuHandlers key stay in place.
            Dim regkey As RegistryKey
            regkey = Registry.ClassesRoot.OpenSubKey("exefile\shellex\ContextMenuHandlers\Compatibility", True)
            Registry.ClassesRoot.DeleteSubKeyTree("exefile\shellex\ContextMenuHandlers\Compatibility")
            regkey.Close()

            regkey = Registry.ClassesRoot.OpenSubKey("batfile\ShellEx\ContextMenuHandlers\Compatibility", True)
            Registry.ClassesRoot.DeleteSubKeyTree("batfile\ShellEx\ContextMenuHandlers\Compatibility")
            regkey.Close()

            regkey = Registry.ClassesRoot.OpenSubKey("cmdfile\ShellEx\ContextMenuHandlers\Compatibility", True)
            Registry.ClassesRoot.DeleteSubKeyTree("cmdfile\ShellEx\ContextMenuHandlers\Compatibility")
            regkey.Close()

            regkey = Registry.ClassesRoot.OpenSubKey("lnkfile\shellex\ContextMenuHandlers\Compatibility", True)
            Registry.ClassesRoot.DeleteSubKeyTree("lnkfile\shellex\ContextMenuHandlers\Compatibility")
            regkey.Close()


            regkey = Registry.ClassesRoot.OpenSubKey("Msi.Package\shellex\ContextMenuHandlers\Compatibility", True)
            Registry.ClassesRoot.DeleteSubKeyTree("Msi.Package\shellex\ContextMenuHandlers\Compatibility")
            regkey.Close()
        End If
    End Sub

End Class
