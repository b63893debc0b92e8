Imports System.IO
Imports Microsoft.Win32

Partial Public Class Form1
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Each box drives one handler below. Checked means that handler's registry entries exist, and
	''' unchecked means they have been deleted.
	''' </summary>
	Friend WithEvents CheckBox22 As System.Windows.Forms.CheckBox
	''' <summary>
	''' Like CheckBox22, these are declared WithEvents so that the Handles clauses on the handlers
	''' below can attach to their CheckedChanged events. A Handles clause only compiles against a
	''' WithEvents variable.
	''' </summary>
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
		' The test reads Checked after the change has already happened. Ticking the box runs the
		' create branch and clearing it runs the delete branch. Nothing here compares the new
		' state with what the registry currently holds.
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
			' Close releases the handle straight after its single SetValue. The next statement
			' reopens the same path, so no handle is carried from one write to the next or from
			' one extension block to the next.
			setdesktopwallpaperbmp.Close()
			' CreateSubKey returns the existing key when it is already there. Reopening it for
			' each value adds to the same key rather than replacing it, so the order of these
			' writes does not matter.
			Dim setdesktopwallpaperbmp1 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.bmp\Shell\setdesktopwallpaper")
			' MultiSelectModel is stored as a plain string. With "Player", Explorer keeps offering
			' the verb when several image files are selected at once, not only when a single file
			' is selected.
			setdesktopwallpaperbmp1.SetValue("MultiSelectModel", "Player")
			setdesktopwallpaperbmp1.Close()
			Dim setdesktopwallpaperbmp2 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.bmp\Shell\setdesktopwallpaper")
			' NeverDefault only has to exist, so its data stays empty. It keeps this verb from
			' becoming the double-click action for the file type.
			setdesktopwallpaperbmp2.SetValue("NeverDefault", "")
			setdesktopwallpaperbmp2.Close()
			Dim setdesktopwallpaperbmp3 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.bmp\Shell\setdesktopwallpaper")
			' SetValue is given a String and no RegistryValueKind, so this value is stored as a
			' plain REG_SZ, unlike the two ExpandString values in this block. Any % variable
			' placed in it would be kept literally.
			setdesktopwallpaperbmp3.SetValue("SuppressionSlapiPolicy", "ChangeDesktopBackground-Enabled")
			setdesktopwallpaperbmp3.Close()
			' CreateSubKey builds every missing key along the path. That lets this call create
			' Command under setdesktopwallpaper even on a first run where the parent keys did not
			' exist yet.
			Dim setdesktopwallpaperbmpcom As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.bmp\Shell\setdesktopwallpaper\Command")
			' Once DelegateExecute is set on the Command key below, Explorer runs the verb through
			' the COM class it names, so this command line is not what performs the action.
			' ExpandString lets %SystemRoot% resolve to the actual Windows folder when the value
			' is read.
			setdesktopwallpaperbmpcom.SetValue("", "%SystemRoot%\Explorer.exe", RegistryValueKind.ExpandString)
			setdesktopwallpaperbmpcom.Close()
			Dim setdesktopwallpaperbmpcom2 As RegistryKey = Registry.ClassesRoot.CreateSubKey("SystemFileAssociations\.bmp\Shell\setdesktopwallpaper\Command")
			' The CLSID is written as a braced string with no value kind, so it lands as REG_SZ.
			' The registry convention for CLSID strings includes the braces, so keep that exact
			' form when editing it.
			setdesktopwallpaperbmpcom2.SetValue("DelegateExecute", "{ff609cc7-d34d-4049-a1aa-2293517ffcc6}")
			' After this Close the bmp tree holds six values. Four sit on setdesktopwallpaper
			' (default text, MultiSelectModel, NeverDefault, SuppressionSlapiPolicy) and two on
			' Command (default command line, DelegateExecute).
			setdesktopwallpaperbmpcom2.Close()


			' The dib block repeats the bmp block with only the extension segment of the path
			' changed. The variable names carry the extension as a suffix only because each Dim in
			' one procedure scope must be distinct. The key path is what decides where the values
			' go.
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

			' The string values are literal copies in every block. A change to the menu text
			' resource, the DelegateExecute CLSID or any flag has to be made in all eleven blocks,
			' or the extensions will show different menus.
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

			' jfif, jpe, jpeg and jpg each get their own tree because SystemFileAssociations is
			' keyed by the exact extension text. Keys written for one spelling do nothing for
			' files carrying another.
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

			' jpg is the seventh of the eleven blocks. The block order here (bmp first, wdp last)
			' matches the deletion order in the Else branch, which makes the two lists easy to
			' compare side by side.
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

			' tif and tiff are two separate extension keys, in the same way as jpg and jpeg, so
			' each needs the full set of six writes.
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

			' wdp is the last extension. Once this block finishes, all eleven trees contain
			' identical values, and only the extension in the path tells them apart.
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
			' The handle from OpenSubKey is not used by the delete, which works by full path
			' through Registry.ClassesRoot. Closing it after the tree is gone only releases the
			' handle.
			regkey.Close()
			' The deletion variables run from the unnumbered regkey through regkey1 to regkey10.
			' That gives eleven deletions, matching the eleven creation blocks one for one and in
			' the same order.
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
		' Every key in this handler sits under DesktopBackground\Shell rather than
		' Directory\Background\shell, the parent the shutdown, restart and other verb entries
		' further down use. These values therefore change the desktop's own menu.
		If CheckBox23.Checked = True Then
			Dim trash As RegistryKey = Registry.ClassesRoot.CreateSubKey("DesktopBackground\Shell\Trash")
			' The label is a fixed Japanese string rather than a resource reference. "&B" makes B
			' the access key underlined in the menu.
			trash.SetValue("", "ごみ箱を空にする(&B)")
			trash.Close()
			' Four separate CreateSubKey calls reopen the Trash key for one value each. Together
			' they leave the default text, CommandStateHandler, Icon and Position on that single
			' key, and the order of the four writes does not change the result.
			Dim trash1 As RegistryKey = Registry.ClassesRoot.CreateSubKey("DesktopBackground\Shell\Trash")
			' CommandStateHandler holds a braced CLSID as a plain REG_SZ string. It is a different
			' class from the one written to DelegateExecute on the Command key below, so the two
			' values are not interchangeable.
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
			' Verbs under Directory\Background\shell appear when right-clicking empty space in a
			' folder view rather than on a selected item. Icon is written before the label, but
			' both go to the same key, so that order has no effect.
			Dim userfolder1 As RegistryKey = Registry.ClassesRoot.CreateSubKey("Directory\Background\shell\User Folder")
			userfolder1.SetValue("Icon", "imageres.dll,-123")
			userfolder1.Close()
			Dim userfolder2 As RegistryKey = Registry.ClassesRoot.CreateSubKey("Directory\Background\shell\User Folder")
			' "&0" makes the digit 0 the access key for this entry.
			userfolder2.SetValue("", "ユーザーフォルダー(&0)")
			userfolder2.Close()
			' Opening the Command path directly also creates User Folder if it is missing. The
			' Command key's default value is the command line Explorer runs when the entry is
			' chosen.
			Dim userfolder3 As RegistryKey = Registry.ClassesRoot.CreateSubKey("Directory\Background\shell\User Folder\Command")
			' This is written as ExpandString, so %SystemRoot% names the Windows folder wherever
			' Windows is installed. The "/e," switch followed by a "::{...}" argument opens a shell
			' folder by its class ID rather than a file-system path.
			userfolder3.SetValue("", "%SystemRoot%\explorer.exe /e,::{59031a47-3f72-44a7-89c5-5595fe6b30ee}", RegistryValueKind.ExpandString)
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
			' SetValue received a String with no kind, so the CLSID above is stored as REG_SZ.
			' This is the same form the MoveTo, SendTo and other handler registrations below use.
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
			Dim moveto As RegistryKey = Registry.ClassesRoot.CreateSubKey("AllFilesystemObjects\shellex\ContextMenuHandlers\MoveTo")
			moveto.SetValue("", "{C2FBB631-2971-11D1-A18C-00C04FD75D13}")
			moveto.Close()
		Else
			' This mirrors the CopyTo branch: it removes only MoveTo and throws if that key is
			' absent.
			Dim regkey As RegistryKey = Registry.ClassesRoot.OpenSubKey("AllFilesystemObjects\shellex\ContextMenuHandlers\MoveTo", True)
			Registry.ClassesRoot.DeleteSubKeyTree("AllFilesystemObjects\shellex\ContextMenuHandlers\MoveTo")
			regkey.Close()
		End If
	End Sub

	'シャットダウン
	Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
		' This verb gets no label, no icon and no DelegateExecute. Only the command subkey's
		' default value is written.
		If CheckBox1.Checked = True Then
			Dim regkey As RegistryKey
			' Creating Shutdown\command also creates Shutdown itself, with no default value.
			' Explorer then shows the key name, Shutdown, as the menu text.
			regkey = Registry.ClassesRoot.CreateSubKey("Directory\Background\shell\Shutdown\command")
			' shutdown.exe with -s shuts the machine down, and -t 00 sets a zero-second delay.
			' Choosing the entry therefore starts the shutdown at once, with no countdown.
			regkey.SetValue("", "shutdown.exe -s -t 00")
			regkey.Close()
		Else
			Dim regkey As RegistryKey
			' The delete targets Shutdown, the parent of the key that was created, so Shutdown and
			' its command subkey go together. Deleting only command would leave an empty Shutdown
			' verb behind on the menu.
			regkey = Registry.ClassesRoot.OpenSubKey("Directory\Background\shell\Shutdown", True)
			Registry.ClassesRoot.DeleteSubKeyTree("Directory\Background\shell\Shutdown")
			regkey.Close()
		End If
	End Sub

	'再起動
	Private Sub CheckBox2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
		If CheckBox2.Checked = True Then
			Dim regkey As RegistryKey
			regkey = Registry.ClassesRoot.CreateSubKey("Directory\Background\shell\Restart\command")
			' -r restarts instead of shutting down. The zero-second delay and the key layout are
			' the same as the Shutdown entry, and again the parent key is what gets deleted.
			regkey.SetValue("", "shutdown.exe -r -t 00")
			regkey.Close()
		Else
			Dim regkey As RegistryKey
			regkey = Registry.ClassesRoot.OpenSubKey("Directory\Background\shell\Restart", True)
			Registry.ClassesRoot.DeleteSubKeyTree("Directory\Background\shell\Restart")
			regkey.Close()
		End If
	End Sub

	'ログオフ
	Private Sub CheckBox3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
		If CheckBox3.Checked = True Then
			Dim regkey As RegistryKey
			regkey = Registry.ClassesRoot.CreateSubKey("Directory\Background\shell\Logoff\command")
			' -l logs off the current user. No -t delay is passed on this line.
			regkey.SetValue("", "shutdown.exe -l")
			regkey.Close()
		Else
			Dim regkey As RegistryKey
			regkey = Registry.ClassesRoot.OpenSubKey("Directory\Background\shell\Logoff", True)
			Registry.ClassesRoot.DeleteSubKeyTree("Directory\Background\shell\Logoff")
			regkey.Close()
		End If
	End Sub

	'ロック
	Private Sub CheckBox4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
		If CheckBox4.Checked = True Then
			Dim regkey As RegistryKey
			regkey = Registry.ClassesRoot.CreateSubKey("Directory\Background\shell\Lock\command")
			' Rundll32 loads User32.dll and calls its LockWorkStation function. This entry does
			' not use shutdown.exe at all.
			regkey.SetValue("", "Rundll32.exe User32.dll,LockWorkStation")
			regkey.Close()
		Else
			Dim regkey As RegistryKey
			regkey = Registry.ClassesRoot.OpenSubKey("Directory\Background\shell\Lock", True)
			Registry.ClassesRoot.DeleteSubKeyTree("Directory\Background\shell\Lock")
			regkey.Close()
		End If
	End Sub

	'休止状態
	Private Sub CheckBox5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged
		If CheckBox5.Checked = True Then
			Dim regkey As RegistryKey
			regkey = Registry.ClassesRoot.CreateSubKey("Directory\Background\shell\Hibernate\command")
			' Rundll32 loads PowrProf.dll and calls its SetSuspendState export. The command line
			' passes nothing after the function name.
			regkey.SetValue("", "rundll32.exe PowrProf.dll,SetSuspendState")
			regkey.Close()
		Else
			Dim regkey As RegistryKey
			regkey = Registry.ClassesRoot.OpenSubKey("Directory\Background\shell\Hibernate", True)
			Registry.ClassesRoot.DeleteSubKeyTree("Directory\Background\shell\Hibernate")
			regkey.Close()
		End If
	End Sub

	'プログラムから開く
	Private Sub CheckBox6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox6.CheckedChanged
		If CheckBox6.Checked = True Then
			Dim regkey As RegistryKey
			' The * key under HKEY_CLASSES_ROOT applies to files of every type. This handler is
			' therefore registered for all files, though not through the Drive or Directory keys.
			regkey = Registry.ClassesRoot.CreateSubKey("*\shellex\ContextMenuHandlers\Open With")
			regkey.SetValue("", "{09799AFB-AD67-11d1-ABCD-00C04FC30936}")
			regkey.Close()
		Else
			Dim regkey As RegistryKey
			regkey = Registry.ClassesRoot.OpenSubKey("*\shellex\ContextMenuHandlers\Open With", True)
			Registry.ClassesRoot.DeleteSubKeyTree("*\shellex\ContextMenuHandlers\Open With")
			regkey.Close()
		End If
	End Sub

	'共有
	Private Sub CheckBox7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox7.CheckedChanged
		If CheckBox7.Checked = True Then
			Dim regkey As RegistryKey
			' The same CLSID goes under three roots: * for files, Drive for drive roots and
			' Directory for folders. One regkey variable is reused, and each Close comes before
			' the next CreateSubKey, so only one handle is open at a time.
			regkey = Registry.ClassesRoot.CreateSubKey("*\shellex\ContextMenuHandlers\Sharing")
			regkey.SetValue("", "{f81e9010-6ea4-11ce-a7ff-00aa003ca9f6}")
			regkey.Close()
			regkey = Registry.ClassesRoot.CreateSubKey("Drive\shellex\ContextMenuHandlers\Sharing")
			regkey.SetValue("", "{f81e9010-6ea4-11ce-a7ff-00aa003ca9f6}")
			regkey.Close()
			regkey = Registry.ClassesRoot.CreateSubKey("Directory\shellex\ContextMenuHandlers\Sharing")
			regkey.SetValue("", "{f81e9010-6ea4-11ce-a7ff-00aa003ca9f6}")
			regkey.Close()
		Else
			Dim regkey As RegistryKey
			' Deletion walks the same three roots in the same order. If the first delete throws,
			' the Drive and Directory entries are left exactly as they were.
			regkey = Registry.ClassesRoot.OpenSubKey("*\shellex\ContextMenuHandlers\Sharing", True)
			Registry.ClassesRoot.DeleteSubKeyTree("*\shellex\ContextMenuHandlers\Sharing")
			regkey.Close()
			regkey = Registry.ClassesRoot.OpenSubKey("Drive\shellex\ContextMenuHandlers\Sharing", True)
			Registry.ClassesRoot.DeleteSubKeyTree("Drive\shellex\ContextMenuHandlers\Sharing")
			regkey.Close()
			regkey = Registry.ClassesRoot.OpenSubKey("Directory\shellex\ContextMenuHandlers\Sharing", True)
			Registry.ClassesRoot.DeleteSubKeyTree("Directory\shellex\ContextMenuHandlers\Sharing")
			regkey.Close()
		End If
	End Sub

	'以前のバージョンの復元
	Private Sub CheckBox8_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox8.CheckedChanged
		If CheckBox8.Checked = True Then
			Dim regkey As RegistryKey
			' The key name is itself the CLSID, and nothing is written inside it. The Close right
			' after CreateSubKey releases a key that exists but holds no values.
			regkey = Registry.ClassesRoot.CreateSubKey("AllFilesystemObjects\shellex\ContextMenuHandlers\{596AB062-B4D2-4215-9F74-E9109B0A8153}")
			regkey.Close()
			' The same CLSID-named key is added under Directory as well as AllFilesystemObjects,
			' and unchecking removes both in that order.
			regkey = Registry.ClassesRoot.CreateSubKey("Directory\shellex\ContextMenuHandlers\{596AB062-B4D2-4215-9F74-E9109B0A8153}")
			regkey.Close()
		Else
			Dim regkey As RegistryKey
			regkey = Registry.ClassesRoot.OpenSubKey("AllFilesystemObjects\shellex\ContextMenuHandlers\{596AB062-B4D2-4215-9F74-E9109B0A8153}", True)
			Registry.ClassesRoot.DeleteSubKeyTree("AllFilesystemObjects\shellex\ContextMenuHandlers\{596AB062-B4D2-4215-9F74-E9109B0A8153}")
			regkey.Close()
			regkey = Registry.ClassesRoot.OpenSubKey("Directory\shellex\ContextMenuHandlers\{596AB062-B4D2-4215-9F74-E9109B0A8153}", True)
			Registry.ClassesRoot.DeleteSubKeyTree("Directory\shellex\ContextMenuHandlers\{596AB062-B4D2-4215-9F74-E9109B0A8153}")
			regkey.Close()
		End If
	End Sub

	'ライブラリに追加
	Private Sub CheckBox9_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox9.CheckedChanged
		If CheckBox9.Checked = True Then
			Dim regkey As RegistryKey
			' ShellEx here differs in case from the shellex used elsewhere. Registry key names are
			' not case-sensitive, so this path reaches the same key whichever spelling is used.
			regkey = Registry.ClassesRoot.CreateSubKey("Folder\ShellEx\ContextMenuHandlers\Library Location")
			regkey.SetValue("", "{3dad6c5d-2167-4cae-9914-f99e41c12cfa}")
			regkey.Close()
		Else
			Dim regkey As RegistryKey
			regkey = Registry.ClassesRoot.OpenSubKey("Folder\ShellEx\ContextMenuHandlers\Library Location", True)
			Registry.ClassesRoot.DeleteSubKeyTree("Folder\ShellEx\ContextMenuHandlers\Library Location")
			regkey.Close()
		End If
	End Sub

	'送る
	Private Sub CheckBox10_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox10.CheckedChanged
		If CheckBox10.Checked = True Then
			Dim regkey As RegistryKey
			' This has the same layout as CopyTo and MoveTo: a named key under
			' AllFilesystemObjects whose default value is the CLSID. Unchecking removes only this
			' one key.
			regkey = Registry.ClassesRoot.CreateSubKey("AllFilesystemObjects\shellex\ContextMenuHandlers\SendTo")
			regkey.SetValue("", "{7BA4C740-9E81-11CF-99D3-00AA004AE837}")
			regkey.Close()
		Else
			Dim regkey As RegistryKey
			regkey = Registry.ClassesRoot.OpenSubKey("AllFilesystemObjects\shellex\ContextMenuHandlers\SendTo", True)
			Registry.ClassesRoot.DeleteSubKeyTree("AllFilesystemObjects\shellex\ContextMenuHandlers\SendTo")
			regkey.Close()
		End If
	End Sub

	'タスクバーに表示する
	Private Sub CheckBox11_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox11.CheckedChanged
		If CheckBox11.Checked = True Then
			Dim regkey As RegistryKey
			' The layout is reversed from CopyTo. The key name is the CLSID and the default value
			' is only descriptive text, so the key name is the part to keep exact when editing.
			regkey = Registry.ClassesRoot.CreateSubKey("*\shellex\ContextMenuHandlers\{90AA3A4E-1CBA-4233-B8BB-535773D48449}")
			regkey.SetValue("", "Taskband Pin")
			regkey.Close()
		Else
			Dim regkey As RegistryKey
			regkey = Registry.ClassesRoot.OpenSubKey("*\shellex\ContextMenuHandlers\{90AA3A4E-1CBA-4233-B8BB-535773D48449}", True)
			Registry.ClassesRoot.DeleteSubKeyTree("*\shellex\ContextMenuHandlers\{90AA3A4E-1CBA-4233-B8BB-535773D48449}")
			regkey.Close()
		End If
	End Sub

	'スタートメニューに表示する
	Private Sub CheckBox12_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox12.CheckedChanged
		If CheckBox12.Checked = True Then
			Dim regkey As RegistryKey
			' This uses the same reversed layout as the taskbar entry, with its own CLSID as the
			' key name and descriptive text as the default value.
			regkey = Registry.ClassesRoot.CreateSubKey("*\shellex\ContextMenuHandlers\{a2a9545d-a0c2-42b4-9708-a0b2badd77c8}")
			regkey.SetValue("", "Start Menu Pin")
			regkey.Close()
		Else
			Dim regkey As RegistryKey
			regkey = Registry.ClassesRoot.OpenSubKey("*\shellex\ContextMenuHandlers\{a2a9545d-a0c2-42b4-9708-a0b2badd77c8}", True)
			Registry.ClassesRoot.DeleteSubKeyTree("*\shellex\ContextMenuHandlers\{a2a9545d-a0c2-42b4-9708-a0b2badd77c8}")
			regkey.Close()
		End If
	End Sub

	'パスとしてコピー
	Private Sub CheckBox13_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox13.CheckedChanged
		If CheckBox13.Checked = True Then
			Dim regkey As RegistryKey
			' The handler is registered for AllFilesystemObjects, so it covers files and folders
			' together. Like CopyTo, its CLSID is stored as the default value of a named key.
			regkey = Registry.ClassesRoot.CreateSubKey("AllFilesystemObjects\shellex\ContextMenuHandlers\CopyAsPathMenu")
			regkey.SetValue("", "{f3d06e7c-1e45-4a26-847e-f9fcdee59be0}")
			regkey.Close()
		Else
			Dim regkey As RegistryKey
			regkey = Registry.ClassesRoot.OpenSubKey("AllFilesystemObjects\shellex\ContextMenuHandlers\CopyAsPathMenu", True)
			Registry.ClassesRoot.DeleteSubKeyTree("AllFilesystemObjects\shellex\ContextMenuHandlers\CopyAsPathMenu")
			regkey.Close()
		End If
	End Sub

	'新しいプロセスで開く
	Private Sub CheckBox14_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox14.CheckedChanged
		If CheckBox14.Checked = True Then
			Dim regkey As RegistryKey
			' Only the ExplorerHost value is written, as a REG_SZ CLSID, and no command subkey is
			' created. Unchecking deletes the whole opennewprocess key.
			regkey = Registry.ClassesRoot.CreateSubKey("Folder\shell\opennewprocess")
			regkey.SetValue("ExplorerHost", "{ceff45ee-c862-41de-aee2-a022c81eda92}")
			regkey.Close()
		Else
			Dim regkey As RegistryKey
			regkey = Registry.ClassesRoot.OpenSubKey("Folder\shell\opennewprocess", True)
			Registry.ClassesRoot.DeleteSubKeyTree("Folder\shell\opennewprocess")
			regkey.Close()
		End If
	End Sub

	'新しいウィンドウで開く
	Private Sub CheckBox15_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox15.CheckedChanged
		If CheckBox15.Checked = True Then
			Dim regkey As RegistryKey
			' The path goes straight to command, so opennewwindow is created as an empty parent if
			' it was absent. The command key gets DelegateExecute and no default command line.
			regkey = Registry.ClassesRoot.CreateSubKey("Folder\shell\opennewwindow\command")
			regkey.SetValue("DelegateExecute", "{11dbb47c-a525-400b-9e80-a54615a090c0}")
			regkey.Close()
		Else
			Dim regkey As RegistryKey
			' Deletion starts one level up, at opennewwindow, so the parent and its command subkey
			' disappear together.
			regkey = Registry.ClassesRoot.OpenSubKey("Folder\shell\opennewwindow", True)
			Registry.ClassesRoot.DeleteSubKeyTree("Folder\shell\opennewwindow")
			regkey.Close()
		End If
	End Sub

	'新規作成
	Private Sub CheckBox16_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox16.CheckedChanged
		If CheckBox16.Checked = True Then
			Dim regkey As RegistryKey
			' Under Directory\Background\shellex the handler is attached to the empty area of a
			' folder view rather than to selected items, unlike the * and AllFilesystemObjects
			' handlers above.
			regkey = Registry.ClassesRoot.CreateSubKey("Directory\Background\shellex\ContextMenuHandlers\New")
			regkey.SetValue("", "{D969A300-E7FF-11d0-A93B-00A0C90F2719}")
			regkey.Close()
		Else
			Dim regkey As RegistryKey
			regkey = Registry.ClassesRoot.OpenSubKey("Directory\Background\shellex\ContextMenuHandlers\New", True)
			Registry.ClassesRoot.DeleteSubKeyTree("Directory\Background\shellex\ContextMenuHandlers\New")
			regkey.Close()
		End If
	End Sub

	'コマンドウィンドウをここで開く
	Private Sub CheckBox17_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox17.CheckedChanged
		If CheckBox17.Checked = True Then
			Dim regkey As RegistryKey
			' Three verb keys named cmd get the same resource-based label, under Directory,
			' Directory\Background and Drive. The label contains no % variable, so a plain REG_SZ
			' is enough, and no command subkey is written here.
			regkey = Registry.ClassesRoot.CreateSubKey("Directory\shell\cmd")
			regkey.SetValue("", "@shell32.dll,-8506")
			regkey.Close()
			regkey = Registry.ClassesRoot.CreateSubKey("Directory\Background\shell\cmd")
			regkey.SetValue("", "@shell32.dll,-8506")
			regkey.Close()
			regkey = Registry.ClassesRoot.CreateSubKey("Drive\shell\cmd")
			regkey.SetValue("", "@shell32.dll,-8506")
			regkey.Close()
		Else
			Dim regkey As RegistryKey
			' DeleteSubKeyTree removes everything under each cmd key, including subkeys and values
			' this handler did not write. Unchecking can therefore take away more than checking
			' adds.
			regkey = Registry.ClassesRoot.OpenSubKey("Directory\shell\cmd", True)
			Registry.ClassesRoot.DeleteSubKeyTree("Directory\shell\cmd")
			regkey.Close()
			regkey = Registry.ClassesRoot.OpenSubKey("Directory\Background\shell\cmd", True)
			Registry.ClassesRoot.DeleteSubKeyTree("Directory\Background\shell\cmd")
			regkey.Close()
			regkey = Registry.ClassesRoot.OpenSubKey("Drive\shell\cmd", True)
			Registry.ClassesRoot.DeleteSubKeyTree("Drive\shell\cmd")
			regkey.Close()
		End If
	End Sub

	'ファイルの場所を開く、フォルダーの場所を開く
	Private Sub CheckBox18_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox18.CheckedChanged
		If CheckBox18.Checked = True Then
			Dim regkey As RegistryKey
			' lnkfile is the file type of shortcut files, so this handler is registered for
			' shortcuts only and not for the files they point to.
			regkey = Registry.ClassesRoot.CreateSubKey("lnkfile\shellex\ContextMenuHandlers\OpenContainingFolderMenu")
			regkey.SetValue("", "{37ea3a21-7493-4208-a011-7f9ea79ce9f5}")
			regkey.Close()
		Else
			Dim regkey As RegistryKey
			regkey = Registry.ClassesRoot.OpenSubKey("lnkfile\shellex\ContextMenuHandlers\OpenContainingFolderMenu", True)
			Registry.ClassesRoot.DeleteSubKeyTree("lnkfile\shellex\ContextMenuHandlers\OpenContainingFolderMenu")
			regkey.Close()
		End If
	End Sub

	'新規作成->ライブラリ
	Private Sub CheckBox27_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox27.CheckedChanged
		If CheckBox27.Checked = True Then
			Dim regkey As RegistryKey
			' ShellNew sits directly under the .library-ms extension key. The key is created and
			' closed at once, and no values are written into it.
			regkey = Registry.ClassesRoot.CreateSubKey(".library-ms\ShellNew")
			regkey.Close()
		Else
			Dim regkey As RegistryKey
			regkey = Registry.ClassesRoot.OpenSubKey(".library-ms\ShellNew", True)
			' DeleteSubKeyTree removes ShellNew together with whatever values and subkeys it
			' holds, including any written by Windows or other software. Checking the box again
			' recreates the key empty.
			Registry.ClassesRoot.DeleteSubKeyTree(".library-ms\ShellNew")
			regkey.Close()
		End If
	End Sub

	'新規作成->フォルダー
	Private Sub CheckBox28_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox28.CheckedChanged
		If CheckBox28.Checked = True Then
			Dim regkey As RegistryKey
			' Unlike the other New-menu entries in this group, ShellNew goes under the Folder
			' class key instead of under a file extension key.
			regkey = Registry.ClassesRoot.CreateSubKey("Folder\ShellNew")
			regkey.Close()
		Else
			Dim regkey As RegistryKey
			regkey = Registry.ClassesRoot.OpenSubKey("Folder\ShellNew", True)
			Registry.ClassesRoot.DeleteSubKeyTree("Folder\ShellNew")
			regkey.Close()
		End If
	End Sub

	'新規作成->ショートカット
	Private Sub CheckBox29_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox29.CheckedChanged
		If CheckBox29.Checked = True Then
			Dim regkey As RegistryKey
			' This is the same empty-key pattern, placed under the .lnk extension key.
			regkey = Registry.ClassesRoot.CreateSubKey(".lnk\ShellNew")
			regkey.Close()
		Else
			Dim regkey As RegistryKey
			regkey = Registry.ClassesRoot.OpenSubKey(".lnk\ShellNew", True)
			Registry.ClassesRoot.DeleteSubKeyTree(".lnk\ShellNew")
			regkey.Close()
		End If
	End Sub

	'新規作成->連絡先
	Private Sub CheckBox30_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox30.CheckedChanged
		If CheckBox30.Checked = True Then
			Dim regkey As RegistryKey
			' ShellNew is created under .contact. The only change is whether that key exists.
			regkey = Registry.ClassesRoot.CreateSubKey(".contact\ShellNew")
			regkey.Close()
		Else
			Dim regkey As RegistryKey
			regkey = Registry.ClassesRoot.OpenSubKey(".contact\ShellNew", True)
			Registry.ClassesRoot.DeleteSubKeyTree(".contact\ShellNew")
			regkey.Close()
		End If
	End Sub

	'新規作成->ブリーフケース
	Private Sub CheckBox31_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox31.CheckedChanged
		If CheckBox31.Checked = True Then
			Dim regkey As RegistryKey
			' Briefcase is a class key rather than an extension, so the path has no leading dot.
			regkey = Registry.ClassesRoot.CreateSubKey("Briefcase\ShellNew")
			regkey.Close()
		Else
			Dim regkey As RegistryKey
			regkey = Registry.ClassesRoot.OpenSubKey("Briefcase\ShellNew", True)
			Registry.ClassesRoot.DeleteSubKeyTree("Briefcase\ShellNew")
			regkey.Close()
		End If
	End Sub

	'新規作成->Journal ドキュメント
	Private Sub CheckBox32_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox32.CheckedChanged
		If CheckBox32.Checked = True Then
			Dim regkey As RegistryKey
			' Here ShellNew is nested one level deeper, under a jntfile subkey inside the
			' extension key. Deleting removes only ShellNew and leaves jntfile in place.
			regkey = Registry.ClassesRoot.CreateSubKey(".jnt\jntfile\ShellNew")
			regkey.Close()
		Else
			Dim regkey As RegistryKey
			regkey = Registry.ClassesRoot.OpenSubKey(".jnt\jntfile\ShellNew", True)
			Registry.ClassesRoot.DeleteSubKeyTree(".jnt\jntfile\ShellNew")
			regkey.Close()
		End If
	End Sub

	'新規作成->テキスト文書
	Private Sub CheckBox33_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox33.CheckedChanged
		If CheckBox33.Checked = True Then
			Dim regkey As RegistryKey
			' The same empty ShellNew pattern is applied under .txt. This key is separate from
			' every other extension's ShellNew, so toggling it never affects them.
			regkey = Registry.ClassesRoot.CreateSubKey(".txt\ShellNew")
			regkey.Close()
		Else
			Dim regkey As RegistryKey
			regkey = Registry.ClassesRoot.OpenSubKey(".txt\ShellNew", True)
			Registry.ClassesRoot.DeleteSubKeyTree(".txt\ShellNew")
			regkey.Close()
		End If
	End Sub

	'新規作成->ビットマップ イメージ
	Private Sub CheckBox34_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox34.CheckedChanged
		If CheckBox34.Checked = True Then
			Dim regkey As RegistryKey
			' This .bmp\ShellNew key is unrelated to the SystemFileAssociations\.bmp tree that
			' CheckBox22 writes. Toggling one box leaves the other's keys alone.
			regkey = Registry.ClassesRoot.CreateSubKey(".bmp\ShellNew")
			regkey.Close()
		Else
			Dim regkey As RegistryKey
			regkey = Registry.ClassesRoot.OpenSubKey(".bmp\ShellNew", True)
			Registry.ClassesRoot.DeleteSubKeyTree(".bmp\ShellNew")
			regkey.Close()
		End If
	End Sub

	'新規作成->圧縮 (zip 形式) フォルダー
	Private Sub CheckBox35_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox35.CheckedChanged
		If CheckBox35.Checked = True Then
			Dim regkey As RegistryKey
			' As with .jnt, ShellNew sits under a type subkey inside the extension key, here
			' CompressedFolder. That intermediate key is created if missing and left behind on
			' delete.
			regkey = Registry.ClassesRoot.CreateSubKey(".zip\CompressedFolder\ShellNew")
			regkey.Close()
		Else
			Dim regkey As RegistryKey
			regkey = Registry.ClassesRoot.OpenSubKey(".zip\CompressedFolder\ShellNew", True)
			Registry.ClassesRoot.DeleteSubKeyTree(".zip\CompressedFolder\ShellNew")
			regkey.Close()
		End If
	End Sub

	'ファイル等を上の階層に移動
	Private Sub CheckBox36_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox36.CheckedChanged
		If CheckBox36.Checked = True Then
			Dim regkey As RegistryKey
			' Only a label is written: the verb key gets a fixed Japanese default value, and this
			' handler creates no command subkey. Unchecking deletes the Moveup key and anything
			' beneath it.
			regkey = Registry.ClassesRoot.CreateSubKey("AllFilesystemObjects\shell\Moveup")
			regkey.SetValue("", "ファイル等を上の階層に移動")
			regkey.Close()
		Else
			Dim regkey As RegistryKey
			regkey = Registry.ClassesRoot.OpenSubKey("AllFilesystemObjects\shell\Moveup", True)
			Registry.ClassesRoot.DeleteSubKeyTree("AllFilesystemObjects\shell\Moveup")
			regkey.Close()
		End If
	End Sub

	'ファイル等を上の階層にコピー
	Private Sub CheckBox37_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox37.CheckedChanged
		If CheckBox37.Checked = True Then
			Dim regkey As RegistryKey
			' Copyup has the same shape as Moveup, with its own key name and label. The two keys
			' are independent, so either box can be toggled without touching the other.
			regkey = Registry.ClassesRoot.CreateSubKey("AllFilesystemObjects\shell\Copyup")
			regkey.SetValue("", "ファイル等を上の階層にコピー")
			regkey.Close()
		Else
			Dim regkey As RegistryKey
			regkey = Registry.ClassesRoot.OpenSubKey("AllFilesystemObjects\shell\Copyup", True)
			Registry.ClassesRoot.DeleteSubKeyTree("AllFilesystemObjects\shell\Copyup")
			regkey.Close()
		End If
	End Sub

	'すべて選択
	Private Sub CheckBox38_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox38.CheckedChanged
		If CheckBox38.Checked = True Then
			Dim regkey As RegistryKey
			regkey = Registry.ClassesRoot.CreateSubKey("AllFilesystemObjects\shell\selectall")
			' "&A" makes A the access key. As with Moveup and Copyup, the label is a plain string
			' and no command subkey is created here.
			regkey.SetValue("", "すべて選択(&A)")
			regkey.Close()
		Else
			Dim regkey As RegistryKey
			regkey = Registry.ClassesRoot.OpenSubKey("AllFilesystemObjects\shell\selectall", True)
			Registry.ClassesRoot.DeleteSubKeyTree("AllFilesystemObjects\shell\selectall")
			regkey.Close()
		End If
	End Sub
End Class
