Imports System.IO
Imports Microsoft.Win32

Partial Public Class Form1
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Each box drives one handler below. Checked means that handler's registry entries exist, and
	''' unchecked means they have been deleted.
	''' </summary>
	Friend WithEvents CheckBox22 As System.Windows.Forms.CheckBox
	Friend WithEvents CheckBox23 As System.Windows.Forms.CheckBox
	Friend WithEvents CheckBox24 As System.Windows.Forms.CheckBox
	Friend WithEvents CheckBox25 As System.Windows.Forms.CheckBox
	Friend WithEvents CheckBox26 As System.Windows.Forms.CheckBox

	''' <summary>
	''' CheckedChanged fires when Checked is set from code as well as on a click. Any code that sets
	''' these boxes to match the registry therefore also runs the create or delete branch. Writing
	''' under HKEY_CLASSES_ROOT normally needs administrator rights, and nothing here catches the
	''' exception. A failure partway through leaves the earlier extensions written and the later
	''' ones not.
	''' </summary>
	Private Sub CheckBox22_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox22.CheckedChanged
		If CheckBox22.Checked = True Then
			' The same six writes repeat for eleven extensions: bmp, dib, gif, jfif, jpe, jpeg,
			' jpg, png, tif, tiff and wdp. The Else branch deletes the same eleven paths, so
			' adding or dropping an extension means changing both lists. Keys under
			' SystemFileAssociations apply to the extension whatever program the file type is
			' associated with.
			Dim setdesktopwallpaperbmp As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.bmp\Shell\setdesktopwallpaper")
			' The empty value name sets the key's default value, which Explorer shows as the menu
			' text. The "@file,-id" form makes that text come from a string resource in the DLL,
			' so it follows the system language instead of being fixed here.
			setdesktopwallpaperbmp.SetValue("", "@%SystemRoot%\system32\stobject.dll,-417", RegistryValueKind.ExpandString)
			setdesktopwallpaperbmp.Close()
			' CreateSubKey returns the existing key when it is already there. Reopening it for
			' each value adds to the same key rather than replacing it, so the order of these
			' writes does not matter.
			Dim setdesktopwallpaperbmp1 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.bmp\Shell\setdesktopwallpaper")
			setdesktopwallpaperbmp1.SetValue("MultiSelectModel", "Player")
			setdesktopwallpaperbmp1.Close()
			Dim setdesktopwallpaperbmp2 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.bmp\Shell\setdesktopwallpaper")
			' NeverDefault only has to exist, so its data stays empty. It keeps this verb from
			' becoming the double-click action for the file type.
			setdesktopwallpaperbmp2.SetValue("NeverDefault", "")
			setdesktopwallpaperbmp2.Close()
			Dim setdesktopwallpaperbmp3 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.bmp\Shell\setdesktopwallpaper")
			setdesktopwallpaperbmp3.SetValue("SuppressionSlapiPolicy", "ChangeDesktopBackground-Enabled")
			setdesktopwallpaperbmp3.Close()
			Dim setdesktopwallpaperbmpcom As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.bmp\Shell\setdesktopwallpaper\Command")
			' Once DelegateExecute is set on the Command key below, Explorer runs the verb through
			' the COM class it names, so this command line is not what performs the action.
			' ExpandString lets %SystemRoot% resolve to the actual Windows folder when the value
			' is read.
			setdesktopwallpaperbmpcom.SetValue("", "%SystemRoot%\Explorer.exe", RegistryValueKind.ExpandString)
			setdesktopwallpaperbmpcom.Close()
			Dim setdesktopwallpaperbmpcom2 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.bmp\Shell\setdesktopwallpaper\Command")
			setdesktopwallpaperbmpcom2.SetValue("DelegateExecute", "{ff609cc7-d34d-4049-a1aa-2293517ffcc6}")
			setdesktopwallpaperbmpcom2.Close()


			Dim setdesktopwallpaperdib As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.dib\Shell\setdesktopwallpaper")
			setdesktopwallpaperdib.SetValue("", "@%SystemRoot%\system32\stobject.dll,-417", RegistryValueKind.ExpandString)
			setdesktopwallpaperdib.Close()
			Dim setdesktopwallpaperdib1 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.dib\Shell\setdesktopwallpaper")
			setdesktopwallpaperdib1.SetValue("MultiSelectModel", "Player")
			setdesktopwallpaperdib1.Close()
			Dim setdesktopwallpaperdib2 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.dib\Shell\setdesktopwallpaper")
			setdesktopwallpaperdib2.SetValue("NeverDefault", "")
			setdesktopwallpaperdib2.Close()
			Dim setdesktopwallpaperdib3 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.dib\Shell\setdesktopwallpaper")
			setdesktopwallpaperdib3.SetValue("SuppressionSlapiPolicy", "ChangeDesktopBackground-Enabled")
			setdesktopwallpaperdib3.Close()
			Dim setdesktopwallpaperdibcom As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.dib\Shell\setdesktopwallpaper\Command")
			setdesktopwallpaperdibcom.SetValue("", "%SystemRoot%\Explorer.exe", RegistryValueKind.ExpandString)
			setdesktopwallpaperdibcom.Close()
			Dim setdesktopwallpaperdibcom2 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.dib\Shell\setdesktopwallpaper\Command")
			setdesktopwallpaperdibcom2.SetValue("DelegateExecute", "{ff609cc7-d34d-4049-a1aa-2293517ffcc6}")
			setdesktopwallpaperdibcom2.Close()

			Dim setdesktopwallpapergif As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.gif\Shell\setdesktopwallpaper")
			setdesktopwallpapergif.SetValue("", "@%SystemRoot%\system32\stobject.dll,-417", RegistryValueKind.ExpandString)
			setdesktopwallpapergif.Close()
			Dim setdesktopwallpapergif1 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.gif\Shell\setdesktopwallpaper")
			setdesktopwallpapergif1.SetValue("MultiSelectModel", "Player")
			setdesktopwallpapergif1.Close()
			Dim setdesktopwallpapergif2 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.gif\Shell\setdesktopwallpaper")
			setdesktopwallpapergif2.SetValue("NeverDefault", "")
			setdesktopwallpapergif2.Close()
			Dim setdesktopwallpapergif3 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.gif\Shell\setdesktopwallpaper")
			setdesktopwallpapergif3.SetValue("SuppressionSlapiPolicy", "ChangeDesktopBackground-Enabled")
			setdesktopwallpapergif3.Close()
			Dim setdesktopwallpapergifcom As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.gif\Shell\setdesktopwallpaper\Command")
			setdesktopwallpapergifcom.SetValue("", "%SystemRoot%\Explorer.exe", RegistryValueKind.ExpandString)
			setdesktopwallpapergifcom.Close()
			Dim setdesktopwallpapergifcom2 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.gif\Shell\setdesktopwallpaper\Command")
			setdesktopwallpapergifcom2.SetValue("DelegateExecute", "{ff609cc7-d34d-4049-a1aa-2293517ffcc6}")
			setdesktopwallpapergifcom2.Close()

			Dim setdesktopwallpaperjfif As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.jfif\Shell\setdesktopwallpaper")
			setdesktopwallpaperjfif.SetValue("", "@%SystemRoot%\system32\stobject.dll,-417", RegistryValueKind.ExpandString)
			setdesktopwallpaperjfif.Close()
			Dim setdesktopwallpaperjfif1 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.jfif\Shell\setdesktopwallpaper")
			setdesktopwallpaperjfif1.SetValue("MultiSelectModel", "Player")
			setdesktopwallpaperjfif1.Close()
			Dim setdesktopwallpaperjfif2 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.jfif\Shell\setdesktopwallpaper")
			setdesktopwallpaperjfif2.SetValue("NeverDefault", "")
			setdesktopwallpaperjfif2.Close()
			Dim setdesktopwallpaperjfif3 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.jfif\Shell\setdesktopwallpaper")
			setdesktopwallpaperjfif3.SetValue("SuppressionSlapiPolicy", "ChangeDesktopBackground-Enabled")
			setdesktopwallpaperjfif3.Close()
			Dim setdesktopwallpaperjfifcom As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.jfif\Shell\setdesktopwallpaper\Command")
			setdesktopwallpaperjfifcom.SetValue("", "%SystemRoot%\Explorer.exe", RegistryValueKind.ExpandString)
			setdesktopwallpaperjfifcom.Close()
			Dim setdesktopwallpaperjfifcom2 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.jfif\Shell\setdesktopwallpaper\Command")
			setdesktopwallpaperjfifcom2.SetValue("DelegateExecute", "{ff609cc7-d34d-4049-a1aa-2293517ffcc6}")
			setdesktopwallpaperjfifcom2.Close()

			Dim setdesktopwallpaperjpe As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.jpe\Shell\setdesktopwallpaper")
			setdesktopwallpaperjpe.SetValue("", "@%SystemRoot%\system32\stobject.dll,-417", RegistryValueKind.ExpandString)
			setdesktopwallpaperjpe.Close()
			Dim setdesktopwallpaperjpe1 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.jpe\Shell\setdesktopwallpaper")
			setdesktopwallpaperjpe1.SetValue("MultiSelectModel", "Player")
			setdesktopwallpaperjpe1.Close()
			Dim setdesktopwallpaperjpe2 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.jpe\Shell\setdesktopwallpaper")
			setdesktopwallpaperjpe2.SetValue("NeverDefault", "")
			setdesktopwallpaperjpe2.Close()
			Dim setdesktopwallpaperjpe3 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.jpe\Shell\setdesktopwallpaper")
			setdesktopwallpaperjpe3.SetValue("SuppressionSlapiPolicy", "ChangeDesktopBackground-Enabled")
			setdesktopwallpaperjpe3.Close()
			Dim setdesktopwallpaperjpecom As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.jpe\Shell\setdesktopwallpaper\Command")
			setdesktopwallpaperjpecom.SetValue("", "%SystemRoot%\Explorer.exe", RegistryValueKind.ExpandString)
			setdesktopwallpaperjpecom.Close()
			Dim setdesktopwallpaperjpecom2 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.jpe\Shell\setdesktopwallpaper\Command")
			setdesktopwallpaperjpecom2.SetValue("DelegateExecute", "{ff609cc7-d34d-4049-a1aa-2293517ffcc6}")
			setdesktopwallpaperjpecom2.Close()

			Dim setdesktopwallpaperjpeg As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.jpeg\Shell\setdesktopwallpaper")
			setdesktopwallpaperjpeg.SetValue("", "@%SystemRoot%\system32\stobject.dll,-417", RegistryValueKind.ExpandString)
			setdesktopwallpaperjpeg.Close()
			Dim setdesktopwallpaperjpeg1 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.jpeg\Shell\setdesktopwallpaper")
			setdesktopwallpaperjpeg1.SetValue("MultiSelectModel", "Player")
			setdesktopwallpaperjpeg1.Close()
			Dim setdesktopwallpaperjpeg2 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.jpeg\Shell\setdesktopwallpaper")
			setdesktopwallpaperjpeg2.SetValue("NeverDefault", "")
			setdesktopwallpaperjpeg2.Close()
			Dim setdesktopwallpaperjpeg3 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.jpeg\Shell\setdesktopwallpaper")
			setdesktopwallpaperjpeg3.SetValue("SuppressionSlapiPolicy", "ChangeDesktopBackground-Enabled")
			setdesktopwallpaperjpeg3.Close()
			Dim setdesktopwallpaperjpegcom As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.jpeg\Shell\setdesktopwallpaper\Command")
			setdesktopwallpaperjpegcom.SetValue("", "%SystemRoot%\Explorer.exe", RegistryValueKind.ExpandString)
			setdesktopwallpaperjpegcom.Close()
			Dim setdesktopwallpaperjpegcom2 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.jpeg\Shell\setdesktopwallpaper\Command")
			setdesktopwallpaperjpegcom2.SetValue("DelegateExecute", "{ff609cc7-d34d-4049-a1aa-2293517ffcc6}")
			setdesktopwallpaperjpegcom2.Close()

			Dim setdesktopwallpaperjpg As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.jpg\Shell\setdesktopwallpaper")
			setdesktopwallpaperjpg.SetValue("", "@%SystemRoot%\system32\stobject.dll,-417", RegistryValueKind.ExpandString)
			setdesktopwallpaperjpg.Close()
			Dim setdesktopwallpaperjpg1 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.jpg\Shell\setdesktopwallpaper")
			setdesktopwallpaperjpg1.SetValue("MultiSelectModel", "Player")
			setdesktopwallpaperjpg1.Close()
			Dim setdesktopwallpaperjpg2 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.jpg\Shell\setdesktopwallpaper")
			setdesktopwallpaperjpg2.SetValue("NeverDefault", "")
			setdesktopwallpaperjpg2.Close()
			Dim setdesktopwallpaperjpg3 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.jpg\Shell\setdesktopwallpaper")
			setdesktopwallpaperjpg3.SetValue("SuppressionSlapiPolicy", "ChangeDesktopBackground-Enabled")
			setdesktopwallpaperjpg3.Close()
			Dim setdesktopwallpaperjpgcom As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.jpg\Shell\setdesktopwallpaper\Command")
			setdesktopwallpaperjpgcom.SetValue("", "%SystemRoot%\Explorer.exe", RegistryValueKind.ExpandString)
			setdesktopwallpaperjpgcom.Close()
			Dim setdesktopwallpaperjpgcom2 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.jpg\Shell\setdesktopwallpaper\Command")
			setdesktopwallpaperjpgcom2.SetValue("DelegateExecute", "{ff609cc7-d34d-4049-a1aa-2293517ffcc6}")
			setdesktopwallpaperjpgcom2.Close()

			Dim setdesktopwallpaperpng As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.png\Shell\setdesktopwallpaper")
			setdesktopwallpaperpng.SetValue("", "@%SystemRoot%\system32\stobject.dll,-417", RegistryValueKind.ExpandString)
			setdesktopwallpaperpng.Close()
			Dim setdesktopwallpaperpng1 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.png\Shell\setdesktopwallpaper")
			setdesktopwallpaperpng1.SetValue("MultiSelectModel", "Player")
			setdesktopwallpaperpng1.Close()
			Dim setdesktopwallpaperpng2 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.png\Shell\setdesktopwallpaper")
			setdesktopwallpaperpng2.SetValue("NeverDefault", "")
			setdesktopwallpaperpng2.Close()
			Dim setdesktopwallpaperpng3 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.png\Shell\setdesktopwallpaper")
			setdesktopwallpaperpng3.SetValue("SuppressionSlapiPolicy", "ChangeDesktopBackground-Enabled")
			setdesktopwallpaperpng3.Close()
			Dim setdesktopwallpaperpngcom As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.png\Shell\setdesktopwallpaper\Command")
			setdesktopwallpaperpngcom.SetValue("", "%SystemRoot%\Explorer.exe", RegistryValueKind.ExpandString)
			setdesktopwallpaperpngcom.Close()
			Dim setdesktopwallpaperpngcom2 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.png\Shell\setdesktopwallpaper\Command")
			setdesktopwallpaperpngcom2.SetValue("DelegateExecute", "{ff609cc7-d34d-4049-a1aa-2293517ffcc6}")
			setdesktopwallpaperpngcom2.Close()

			Dim setdesktopwallpapertif As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.tif\Shell\setdesktopwallpaper")
			setdesktopwallpapertif.SetValue("", "@%SystemRoot%\system32\stobject.dll,-417", RegistryValueKind.ExpandString)
			setdesktopwallpapertif.Close()
			Dim setdesktopwallpapertif1 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.tif\Shell\setdesktopwallpaper")
			setdesktopwallpapertif1.SetValue("MultiSelectModel", "Player")
			setdesktopwallpapertif1.Close()
			Dim setdesktopwallpapertif2 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.tif\Shell\setdesktopwallpaper")
			setdesktopwallpapertif2.SetValue("NeverDefault", "")
			setdesktopwallpapertif2.Close()
			Dim setdesktopwallpapertif3 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.tif\Shell\setdesktopwallpaper")
			setdesktopwallpapertif3.SetValue("SuppressionSlapiPolicy", "ChangeDesktopBackground-Enabled")
			setdesktopwallpapertif3.Close()
			Dim setdesktopwallpapertifcom As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.tif\Shell\setdesktopwallpaper\Command")
			setdesktopwallpapertifcom.SetValue("", "%SystemRoot%\Explorer.exe", RegistryValueKind.ExpandString)
			setdesktopwallpapertifcom.Close()
			Dim setdesktopwallpapertifcom2 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.tif\Shell\setdesktopwallpaper\Command")
			setdesktopwallpapertifcom2.SetValue("DelegateExecute", "{ff609cc7-d34d-4049-a1aa-2293517ffcc6}")
			setdesktopwallpapertifcom2.Close()

			Dim setdesktopwallpapertiff As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.tiff\Shell\setdesktopwallpaper")
			setdesktopwallpapertiff.SetValue("", "@%SystemRoot%\system32\stobject.dll,-417", RegistryValueKind.ExpandString)
			setdesktopwallpapertiff.Close()
			Dim setdesktopwallpapertiff1 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.tiff\Shell\setdesktopwallpaper")
			setdesktopwallpapertiff1.SetValue("MultiSelectModel", "Player")
			setdesktopwallpapertiff1.Close()
			Dim setdesktopwallpapertiff2 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.tiff\Shell\setdesktopwallpaper")
			setdesktopwallpapertiff2.SetValue("NeverDefault", "")
			setdesktopwallpapertiff2.Close()
			Dim setdesktopwallpapertiff3 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.tiff\Shell\setdesktopwallpaper")
			setdesktopwallpapertiff3.SetValue("SuppressionSlapiPolicy", "ChangeDesktopBackground-Enabled")
			setdesktopwallpapertiff3.Close()
			Dim setdesktopwallpapertiffcom As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.tiff\Shell\setdesktopwallpaper\Command")
			setdesktopwallpapertiffcom.SetValue("", "%SystemRoot%\Explorer.exe", RegistryValueKind.ExpandString)
			setdesktopwallpapertiffcom.Close()
			Dim setdesktopwallpapertiffcom2 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.tiff\Shell\setdesktopwallpaper\Command")
			setdesktopwallpapertiffcom2.SetValue("DelegateExecute", "{ff609cc7-d34d-4049-a1aa-2293517ffcc6}")
			setdesktopwallpapertiffcom2.Close()

			Dim setdesktopwallpaperwdp As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.wdp\Shell\setdesktopwallpaper")
			setdesktopwallpaperwdp.SetValue("", "@%SystemRoot%\system32\stobject.dll,-417", RegistryValueKind.ExpandString)
			setdesktopwallpaperwdp.Close()
			Dim setdesktopwallpaperwdp1 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.wdp\Shell\setdesktopwallpaper")
			setdesktopwallpaperwdp1.SetValue("MultiSelectModel", "Player")
			setdesktopwallpaperwdp1.Close()
			Dim setdesktopwallpaperwdp2 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.wdp\Shell\setdesktopwallpaper")
			setdesktopwallpaperwdp2.SetValue("NeverDefault", "")
			setdesktopwallpaperwdp2.Close()
			Dim setdesktopwallpaperwdp3 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.wdp\Shell\setdesktopwallpaper")
			setdesktopwallpaperwdp3.SetValue("SuppressionSlapiPolicy", "ChangeDesktopBackground-Enabled")
			setdesktopwallpaperwdp3.Close()
			Dim setdesktopwallpaperwdpcom As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.wdp\Shell\setdesktopwallpaper\Command")
			setdesktopwallpaperwdpcom.SetValue("", "%SystemRoot%\Explorer.exe", RegistryValueKind.ExpandString)
			setdesktopwallpaperwdpcom.Close()
			Dim setdesktopwallpaperwdpcom2 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.wdp\Shell\setdesktopwallpaper\Command")
			setdesktopwallpaperwdpcom2.SetValue("DelegateExecute", "{ff609cc7-d34d-4049-a1aa-2293517ffcc6}")
			setdesktopwallpaperwdpcom2.Close()
		Else
			' Only the setdesktopwallpaper key and its Command subkey are removed. Any Shell key
			' that CreateSubKey created along the way for an extension stays behind after
			' unchecking.
			Dim regkey As RegistryKey = Registry.ClassesRoot.OpenSubKey("SystemFileAssociations\.bmp\Shell\setdesktopwallpaper", True)
			' Unchecking assumes the key is present. DeleteSubKeyTree throws ArgumentException
			' when the path does not exist, and OpenSubKey on the line above returns Nothing in
			' that case. So this branch relies on the checkbox state matching what is actually in
			' the registry.
			Registry.ClassesRoot.DeleteSubKeyTree("SystemFileAssociations\.bmp\Shell\setdesktopwallpaper")
			regkey.Close()
			Dim regkey1 As RegistryKey = Registry.ClassesRoot.OpenSubKey("SystemFileAssociations\.dib\Shell\setdesktopwallpaper", True)
			Registry.ClassesRoot.DeleteSubKeyTree("SystemFileAssociations\.dib\Shell\setdesktopwallpaper")
			regkey1.Close()
			Dim regkey2 As RegistryKey = Registry.ClassesRoot.OpenSubKey("SystemFileAssociations\.gif\Shell\setdesktopwallpaper", True)
			Registry.ClassesRoot.DeleteSubKeyTree("SystemFileAssociations\.gif\Shell\setdesktopwallpaper")
			regkey2.Close()
			Dim regkey3 As RegistryKey = Registry.ClassesRoot.OpenSubKey("SystemFileAssociations\.jfif\Shell\setdesktopwallpaper", True)
			Registry.ClassesRoot.DeleteSubKeyTree("SystemFileAssociations\.jfif\Shell\setdesktopwallpaper")
			regkey3.Close()
			Dim regkey4 As RegistryKey = Registry.ClassesRoot.OpenSubKey("SystemFileAssociations\.jpe\Shell\setdesktopwallpaper", True)
			Registry.ClassesRoot.DeleteSubKeyTree("SystemFileAssociations\.jpe\Shell\setdesktopwallpaper")
			regkey4.Close()
			Dim regkey5 As RegistryKey = Registry.ClassesRoot.OpenSubKey("SystemFileAssociations\.jpeg\Shell\setdesktopwallpaper", True)
			Registry.ClassesRoot.DeleteSubKeyTree("SystemFileAssociations\.jpeg\Shell\setdesktopwallpaper")
			regkey5.Close()
			Dim regkey6 As RegistryKey = Registry.ClassesRoot.OpenSubKey("SystemFileAssociations\.jpg\Shell\setdesktopwallpaper", True)
			Registry.ClassesRoot.DeleteSubKeyTree("SystemFileAssociations\.jpg\Shell\setdesktopwallpaper")
			regkey6.Close()
			Dim regkey7 As RegistryKey = Registry.ClassesRoot.OpenSubKey("SystemFileAssociations\.png\Shell\setdesktopwallpaper", True)
			Registry.ClassesRoot.DeleteSubKeyTree("SystemFileAssociations\.png\Shell\setdesktopwallpaper")
			regkey7.Close()
			Dim regkey8 As RegistryKey = Registry.ClassesRoot.OpenSubKey("SystemFileAssociations\.tif\Shell\setdesktopwallpaper", True)
			Registry.ClassesRoot.DeleteSubKeyTree("SystemFileAssociations\.tif\Shell\setdesktopwallpaper")
			regkey8.Close()
			Dim regkey9 As RegistryKey = Registry.ClassesRoot.OpenSubKey("SystemFileAssociations\.tiff\Shell\setdesktopwallpaper", True)
			Registry.ClassesRoot.DeleteSubKeyTree("SystemFileAssociations\.tiff\Shell\setdesktopwallpaper")
			regkey9.Close()
			Dim regkey10 As RegistryKey = Registry.ClassesRoot.OpenSubKey("SystemFileAssociations\.wdp\Shell\setdesktopwallpaper", True)
			Registry.ClassesRoot.DeleteSubKeyTree("SystemFileAssociations\.wdp\Shell\setdesktopwallpaper")
			regkey10.Close()
		End If
	End Sub

	''' <summary>
	''' This adds or removes an entry on the desktop background's right-click menu. Unchecking
	''' deletes the whole Trash tree, including Command.
	''' </summary>
	Private Sub CheckBox23_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox23.CheckedChanged
		If CheckBox23.Checked = True Then
			Dim trash As RegistryKey = Registry.ClassesRoot.CreateSubKey("DesktopBackground\Shell\Trash")
			' The label is a fixed Japanese string rather than a resource reference. "&B" makes B
			' the access key underlined in the menu.
			trash.SetValue("", "ごみ箱を空にする(&B)")
			trash.Close()
			Dim trash1 As RegistryKey = Registry.ClassesRoot.CreateSubKey("DesktopBackground\Shell\Trash")
			trash1.SetValue("CommandStateHandler", "{c9298eef-69dd-4cdd-b153-bdbc38486781}")
			trash1.Close()
			Dim trash2 As RegistryKey = Registry.ClassesRoot.CreateSubKey("DesktopBackground\Shell\Trash")
			' In the "dll,-n" form a negative number selects an icon by resource ID, not by its
			' position in the file.
			trash2.SetValue("Icon", "shell32.dll,-254")
			trash2.Close()
			Dim trash3 As RegistryKey = Registry.ClassesRoot.CreateSubKey("DesktopBackground\Shell\Trash")
			' Position "Bottom" places the entry at the end of the desktop background menu rather
			' than among the other verbs.
			trash3.SetValue("Position", "Bottom")
			trash3.Close()
			' This Command key holds only DelegateExecute and no command line, so the action comes
			' entirely from the COM class it names.
			Dim trashCom As RegistryKey = Registry.ClassesRoot.CreateSubKey("DesktopBackground\Shell\Trash\Command")
			trashCom.SetValue("DelegateExecute", "{48527bb3-e8de-450b-8910-8c4099cb8624}")
			trashCom.Close()
		Else
			' As with the wallpaper keys, this throws if Trash is already absent, for example when
			' it was never created by this tool.
			Dim regkey As RegistryKey = Registry.ClassesRoot.OpenSubKey("DesktopBackground\Shell\Trash", True)
			Registry.ClassesRoot.DeleteSubKeyTree("DesktopBackground\Shell\Trash")
			regkey.Close()
		End If
	End Sub

	'ユーザーフォルダー
	Private Sub CheckBox24_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox24.CheckedChanged
		If CheckBox24.Checked = True Then
			Dim userfolder1 As RegistryKey = Registry.ClassesRoot.CreateSubKey("Directory\Background\shell\User Folder")
			userfolder1.SetValue("Icon", "imageres.dll,-123")
			userfolder1.Close()
			Dim userfolder2 As RegistryKey = Registry.ClassesRoot.CreateSubKey("Directory\Background\shell\User Folder")
			' "&0" makes the digit 0 the access key for this entry.
			userfolder2.SetValue("", "ユーザーフォルダー(&0)")
			userfolder2.Close()
			Dim userfolder3 As RegistryKey = Registry.ClassesRoot.CreateSubKey("Directory\Background\shell\User Folder\Command")
			' This is written as a plain String, not ExpandString, so no environment variable
			' would be expanded and the Windows folder is spelled out as C:\Windows. The "/e,"
			' switch followed by a "::{...}" argument opens a shell folder by its class ID rather
			' than a file-system path.
			userfolder3.SetValue("", "C:\Windows\explorer.exe /e,::{59031a47-3f72-44a7-89c5-5595fe6b30ee}")
			userfolder3.Close()

		Else
			' The delete throws if "User Folder" does not exist, so this branch assumes the box
			' was previously checked or the key was otherwise present.
			Dim regkeyuserfolder As RegistryKey = Registry.ClassesRoot.OpenSubKey("Directory\Background\shell\User Folder", True)
			Registry.ClassesRoot.DeleteSubKeyTree("Directory\Background\shell\User Folder")
			regkeyuserfolder.Close()
		End If
	End Sub

	'フォルダーへコピー
	Private Sub CheckBox25_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox25.CheckedChanged
		If CheckBox25.Checked = True Then
			' Under shellex\ContextMenuHandlers the key's default value is the CLSID of the
			' handler to load. AllFilesystemObjects makes the entry appear for files and folders
			' alike.
			Dim copyto As RegistryKey = Registry.ClassesRoot.CreateSubKey("AllFilesystemObjects\shellex\ContextMenuHandlers\CopyTo")
			copyto.SetValue("", "{C2FBB630-2971-11D1-A18C-00C04FD75D13}")
			copyto.Close()
		Else
			' Only the CopyTo handler key is removed. The ContextMenuHandlers parent and the other
			' handlers under it are left in place, and a missing CopyTo key makes the delete
			' throw.
			Dim regkey As RegistryKey = Registry.ClassesRoot.OpenSubKey("AllFilesystemObjects\shellex\ContextMenuHandlers\CopyTo", True)
			Registry.ClassesRoot.DeleteSubKeyTree("AllFilesystemObjects\shellex\ContextMenuHandlers\CopyTo")
			regkey.Close()
		End If
	End Sub

	'フォルダーへ移動
	Private Sub CheckBox26_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox26.CheckedChanged
		If CheckBox26.Checked = True Then
			' This has the same layout as CopyTo. The CLSID differs from the CopyTo one in a
			' single digit (...630 there, ...631 here), so the two are easy to swap by mistake.
			Dim copyto As RegistryKey = Registry.ClassesRoot.CreateSubKey("AllFilesystemObjects\shellex\ContextMenuHandlers\MoveTo")
			copyto.SetValue("", "{C2FBB631-2971-11D1-A18C-00C04FD75D13}")
			copyto.Close()
		Else
			' This mirrors the CopyTo branch: it removes only MoveTo and throws if that key is
			' absent.
			Dim regkey As RegistryKey = Registry.ClassesRoot.OpenSubKey("AllFilesystemObjects\shellex\ContextMenuHandlers\MoveTo", True)
			Registry.ClassesRoot.DeleteSubKeyTree("AllFilesystemObjects\shellex\ContextMenuHandlers\MoveTo")
			regkey.Close()
		End If
	End Sub
End Class
