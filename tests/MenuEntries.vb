' The keys that Form1_Load reads for each box: "key|value name|data", or the key alone where
' its existence is what counts.
Public Module MenuEntries

    ''' <summary>
    ''' Keyed by check box name, each array lists the registry paths the helpers check for that box.
    ''' Splitting on the bar gives the parts: CheckBox14's entry yields key
    ''' "Folder\shell\opennewprocess", value name ExplorerHost and its data. A doubled bar, as in
    ''' CheckBox1's entry, leaves the name empty, which addresses the key's default value. A key
    ''' with no bar, as for CheckBox27 to CheckBox35, is checked for existence alone. Paths copy the
    ''' handlers' spelling, such as mscfile\shell\RunAs and batfile\ShellEx.
    ''' </summary>
    Public ReadOnly Boxes As New Dictionary(Of String, String()) From {
        {"CheckBox1", {"Directory\Background\shell\Shutdown\command||shutdown.exe -s -t 00"}},
        {"CheckBox2", {"Directory\Background\shell\Restart\command||shutdown.exe -r -t 00"}},
        {"CheckBox3", {"Directory\Background\shell\Logoff\command||shutdown.exe -l"}},
        {"CheckBox4", {"Directory\Background\shell\Lock\command||Rundll32.exe User32.dll,LockWorkStation"}},
        {"CheckBox5", {"Directory\Background\shell\Hibernate\command||rundll32.exe PowrProf.dll,SetSuspendState"}},
        {"CheckBox6", {"*\shellex\ContextMenuHandlers\Open With||{09799AFB-AD67-11d1-ABCD-00C04FC30936}"}},
        {"CheckBox7", {"*\shellex\ContextMenuHandlers\Sharing||{f81e9010-6ea4-11ce-a7ff-00aa003ca9f6}",
                         "Drive\shellex\ContextMenuHandlers\Sharing||{f81e9010-6ea4-11ce-a7ff-00aa003ca9f6}",
                         "Directory\shellex\ContextMenuHandlers\Sharing||{f81e9010-6ea4-11ce-a7ff-00aa003ca9f6}"}},
        {"CheckBox8", {"AllFilesystemObjects\shellex\ContextMenuHandlers\{596AB062-B4D2-4215-9F74-E9109B0A8153}",
                         "Directory\shellex\ContextMenuHandlers\{596AB062-B4D2-4215-9F74-E9109B0A8153}"}},
        {"CheckBox9", {"Folder\ShellEx\ContextMenuHandlers\Library Location||{3dad6c5d-2167-4cae-9914-f99e41c12cfa}"}},
        {"CheckBox10", {"AllFilesystemObjects\shellex\ContextMenuHandlers\SendTo||{7BA4C740-9E81-11CF-99D3-00AA004AE837}"}},
        {"CheckBox11", {"*\shellex\ContextMenuHandlers\{90AA3A4E-1CBA-4233-B8BB-535773D48449}||Taskband Pin"}},
        {"CheckBox12", {"*\shellex\ContextMenuHandlers\{a2a9545d-a0c2-42b4-9708-a0b2badd77c8}||Start Menu Pin"}},
        {"CheckBox13", {"AllFilesystemObjects\shellex\ContextMenuHandlers\CopyAsPathMenu||{f3d06e7c-1e45-4a26-847e-f9fcdee59be0}"}},
        {"CheckBox14", {"Folder\shell\opennewprocess|ExplorerHost|{ceff45ee-c862-41de-aee2-a022c81eda92}"}},
        {"CheckBox15", {"Folder\shell\opennewwindow\command|DelegateExecute|{11dbb47c-a525-400b-9e80-a54615a090c0}"}},
        {"CheckBox16", {"Directory\Background\shellex\ContextMenuHandlers\New||{D969A300-E7FF-11d0-A93B-00A0C90F2719}"}},
        {"CheckBox17", {"Directory\shell\cmd||@shell32.dll,-8506",
                         "Directory\Background\shell\cmd||@shell32.dll,-8506",
                         "Drive\shell\cmd||@shell32.dll,-8506"}},
        {"CheckBox18", {"lnkfile\shellex\ContextMenuHandlers\OpenContainingFolderMenu||{37ea3a21-7493-4208-a011-7f9ea79ce9f5}"}},
        {"CheckBox19", {"batfile\shell\runasuser||@shell32.dll,-50944",
                         "cmdfile\shell\runasuser||@shell32.dll,-50944",
                         "exefile\shell\runasuser||@shell32.dll,-50944",
                         "mscfile\shell\runasuser||@shell32.dll,-50944",
                         "Msi.Package\shell\runasuser||@shell32.dll,-50944"}},
        {"CheckBox20", {"batfile\shell\runas|HasLUAShield|",
                         "exefile\shell\runas|HasLUAShield|",
                         "cmdfile\shell\runas|HasLUAShield|",
                         "cplfile\shell\runas|HasLUAShield|",
                         "mscfile\shell\RunAs|HasLUAShield|"}},
        {"CheckBox21", {"exefile\shellex\ContextMenuHandlers\Compatibility||{1d27f844-3a1f-4410-85ac-14651078412d}",
                         "batfile\ShellEx\ContextMenuHandlers\Compatibility||{1d27f844-3a1f-4410-85ac-14651078412d}",
                         "cmdfile\ShellEx\ContextMenuHandlers\Compatibility||{1d27f844-3a1f-4410-85ac-14651078412d}",
                         "lnkfile\shellex\ContextMenuHandlers\Compatibility||{1d27f844-3a1f-4410-85ac-14651078412d}",
                         "Msi.Package\shellex\ContextMenuHandlers\Compatibility||{1d27f844-3a1f-4410-85ac-14651078412d}"}},
        {"CheckBox22", {"SystemFileAssociations\.bmp\Shell\setdesktopwallpaper|MultiSelectModel|Player",
                         "SystemFileAssociations\.dib\Shell\setdesktopwallpaper|MultiSelectModel|Player",
                         "SystemFileAssociations\.gif\Shell\setdesktopwallpaper|MultiSelectModel|Player",
                         "SystemFileAssociations\.jfif\Shell\setdesktopwallpaper|MultiSelectModel|Player",
                         "SystemFileAssociations\.jpe\Shell\setdesktopwallpaper|MultiSelectModel|Player",
                         "SystemFileAssociations\.jpeg\Shell\setdesktopwallpaper|MultiSelectModel|Player",
                         "SystemFileAssociations\.jpg\Shell\setdesktopwallpaper|MultiSelectModel|Player",
                         "SystemFileAssociations\.png\Shell\setdesktopwallpaper|MultiSelectModel|Player",
                         "SystemFileAssociations\.tif\Shell\setdesktopwallpaper|MultiSelectModel|Player",
                         "SystemFileAssociations\.tiff\Shell\setdesktopwallpaper|MultiSelectModel|Player",
                         "SystemFileAssociations\.wdp\Shell\setdesktopwallpaper|MultiSelectModel|Player"}},
        {"CheckBox23", {"DesktopBackground\Shell\Trash||ごみ箱を空にする(&B)"}},
        {"CheckBox24", {"Directory\Background\shell\User Folder||ユーザーフォルダー(&0)"}},
        {"CheckBox25", {"AllFilesystemObjects\shellex\ContextMenuHandlers\CopyTo||{C2FBB630-2971-11D1-A18C-00C04FD75D13}"}},
        {"CheckBox26", {"AllFilesystemObjects\shellex\ContextMenuHandlers\MoveTo||{C2FBB631-2971-11D1-A18C-00C04FD75D13}"}},
        {"CheckBox27", {".library-ms\ShellNew"}},
        {"CheckBox28", {"Folder\ShellNew"}},
        {"CheckBox29", {".lnk\ShellNew"}},
        {"CheckBox30", {".contact\ShellNew"}},
        {"CheckBox31", {"Briefcase\ShellNew"}},
        {"CheckBox32", {".jnt\jntfile\ShellNew"}},
        {"CheckBox33", {".txt\ShellNew"}},
        {"CheckBox34", {".bmp\ShellNew"}},
        {"CheckBox35", {".zip\CompressedFolder\ShellNew"}},
        {"CheckBox36", {"AllFilesystemObjects\shell\Moveup||ファイル等を上の階層に移動"}},
        {"CheckBox37", {"AllFilesystemObjects\shell\Copyup||ファイル等を上の階層にコピー"}},
        {"CheckBox38", {"AllFilesystemObjects\shell\selectall||すべて選択(&A)"}}
    }

    ''' <summary>
    ''' Passes when every listed key exists and, for entries with a value part, that value matches
    ''' exactly; the first mismatch stops the test with an assertion failure.
    ''' </summary>
    Public Sub AssertWritten(ByVal box As String)
        For Each entry As String In Boxes(box)
            ' Split gives one part for a bare key and three for key, name and data; a trailing
            ' bar, as in CheckBox20's HasLUAShield entries, still gives three parts, so those
            ' values are compared as well.
            Dim parts As String() = entry.Split("|"c)
            ' OpenSubKey without a write flag opens the key read-only, which is all the check
            ' needs, and Using closes it even when an assertion throws.
            Using regkey As RegistryKey = Registry.ClassesRoot.OpenSubKey(parts(0))
                ' Asserting before the value is read turns a missing key into a failure naming the
                ' box and path, instead of a NullReferenceException at GetValue.
                Assert.True(regkey IsNot Nothing, box & ": " & parts(0))
                ' GetValue returns Nothing for an absent value, which fails the comparison with
                ' the expected text. Only the listed value is compared, so CheckBox19's Extended,
                ' SuppressionPolicyEx and DelegateExecute values and CheckBox20's command keys go
                ' unchecked.
                If parts.Length = 3 Then Assert.Equal(parts(2), regkey.GetValue(parts(1)))
            End Using
        Next
    End Sub

    ' Gone with its subkeys: for a verb, the verb's key, the parent of its command key.
    Public Sub AssertGone(ByVal box As String)
        ' Every listed key must be gone, so for CheckBox7 the Sharing handler keys under *, Drive
        ' and Directory are each checked.
        For Each entry As String In Boxes(box)
            ' Only the path is used; value parts are ignored, since the whole key must be absent.
            Dim key As String = entry.Split("|"c)(0)
            ' Stepping up from a command key checks the verb itself:
            ' "Directory\Background\shell\Shutdown\command" loses its last 8 characters and
            ' becomes "Directory\Background\shell\Shutdown", so an empty verb key left behind
            ' still fails. Other paths, such as CheckBox20's runas keys or ".txt\ShellNew", are
            ' checked as listed.
            If key.EndsWith("\command") Then key = key.Substring(0, key.Length - "\command".Length)
            ' OpenSubKey returns Nothing for a missing key rather than throwing, so the assertion
            ' reads absence directly.
            Assert.True(Registry.ClassesRoot.OpenSubKey(key) Is Nothing, box & ": " & key)
        Next
    End Sub

End Module
