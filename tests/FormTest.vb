<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test starts from an empty HKEY_CLASSES_ROOT in a folder of this run's own, which Mono's
''' registry takes from MONO_REGISTRY_PATH; the machine's own registry is never touched.
''' </summary>
Public MustInherit Class FormTest
    Implements IDisposable

    Shared Sub New()
        If Type.GetType("Mono.Runtime") Is Nothing Then
            Throw New PlatformNotSupportedException("These tests empty HKEY_CLASSES_ROOT: run them under Mono only.")
        End If
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "右クリックメニュー改.Tests." & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", folder)
    End Sub

    Private ReadOnly forms As New List(Of Form)

    Protected Sub New()
        For Each name As String In Registry.ClassesRoot.GetSubKeyNames()
            Registry.ClassesRoot.DeleteSubKeyTree(name)
        Next
    End Sub

    ''' <summary>A new Form1, shown as the program shows it, so that its Load runs.</summary>
    Protected Function ShowForm1() As Form1
        Dim form As New Form1()
        forms.Add(form)
        form.Show()
        Return form
    End Function

    Protected Shared Function Find(Of T As Control)(ByVal form As Form, ByVal name As String) As T
        Return DirectCast(form.Controls.Find(name, True).Single(), T)
    End Function

    Protected Shared Sub Write(ByVal key As String, ByVal name As String, ByVal data As String)
        Using regkey As RegistryKey = Registry.ClassesRoot.CreateSubKey(key)
            regkey.SetValue(name, data)
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each form As Form In forms
            form.Dispose()
        Next
    End Sub

End Class
