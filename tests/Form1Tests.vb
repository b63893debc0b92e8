''' <summary>
''' Drives Form1 as a user would and then inspects HKEY_CLASSES_ROOT, using Boxes from MenuEntries
''' to know what each check box should leave in the registry. FormTest empties the hive for each
''' test and disposes the forms it shows, so every case starts with no keys and sees only what it
''' writes itself. Each box test follows one order: show a form so Load reads the hive, change a box
''' or press a button so its handler writes or deletes keys, then assert with AssertWritten or
''' AssertGone.
''' </summary>
Public Class Form1Tests
    Inherits FormTest

    <Fact>
    Public Sub Load_TicksOnlyTheBoxWhoseKeyHoldsTheExpectedValue()
        ' Restart gets "-t 60" while Boxes expects "-t 00" for CheckBox2, so only its data
        ' differs, and CheckBox3's key is never written.
        Write("Directory\Background\shell\Shutdown\command", "", "shutdown.exe -s -t 00")
        Write("Directory\Background\shell\Restart\command", "", "shutdown.exe -r -t 60")

        Dim form As Form1 = ShowForm1()

        Assert.True(Find(Of CheckBox)(form, "CheckBox1").Checked)
        Assert.False(Find(Of CheckBox)(form, "CheckBox2").Checked)
        Assert.False(Find(Of CheckBox)(form, "CheckBox3").Checked)
    End Sub

    ''' <summary>
    ''' MemberData needs each case as an Object array of arguments, so this yields one theory case
    ''' per Boxes key.
    ''' </summary>
    Public Shared ReadOnly Property AllBoxes As IEnumerable(Of Object())
        Get
            Return Boxes.Keys.Select(Function(box) New Object() {box})
        End Get
    End Property

    <Theory, MemberData(NameOf(AllBoxes))>
    Public Sub TickingABoxWritesItsEntry_UntickingDeletesIt(ByVal box As String)
        Find(Of CheckBox)(ShowForm1(), box).Checked = True
        AssertWritten(box)

        ' A second form runs Load again, so its tick can only come from what the first form wrote
        ' to the registry.
        Dim reopened As Form1 = ShowForm1()
        Assert.True(Find(Of CheckBox)(reopened, box).Checked)

        Find(Of CheckBox)(reopened, box).Checked = False
        AssertGone(box)
    End Sub

    <Fact>
    Public Sub VersionMenu_ShowsTheAboutBoxWithTheProgramsNameAndVersion()
        Find(Of MenuStrip)(ShowForm1(), "MenuStrip1").Items("ToolStripMenuItem").PerformClick()

        ' Single fails if the about box is not open or is open twice, and Using disposes it so it
        ' does not outlive the test.
        Using about As Form = Application.OpenForms.Cast(Of Form)().Single(Function(f) f.Name = "AboutBox1")
            Assert.True(about.Visible)
            Assert.Equal("右クリックメニュー改", Find(Of Label)(about, "LabelProductName").Text)
            Assert.Equal("バージョン 1.0.0.0", Find(Of Label)(about, "LabelVersion").Text)
        End Using
    End Sub

    <Fact>
    Public Sub CloseButton_ClosesTheWindow()
        Dim form As Form1 = ShowForm1()
        Dim closed As Boolean = False
        AddHandler form.FormClosed, Sub() closed = True

        Find(Of Button)(form, "Button3").PerformClick()

        Assert.True(closed)
        Assert.False(form.Visible)
    End Sub

    <Fact>
    Public Sub AutoCustomizeButton_WritesEveryBoxsEntry()
        Find(Of Button)(ShowForm1(), "Button1").PerformClick()

        For Each box As String In Boxes.Keys
            AssertWritten(box)
        Next
    End Sub

    <Fact>
    Public Sub RestoreButton_WritesTheBasicAndNewEntries_DeletesTheAddedOnes()
        Dim form As Form1 = ShowForm1()
        Find(Of CheckBox)(form, "CheckBox1").Checked = True
        Find(Of CheckBox)(form, "CheckBox23").Checked = True
        Find(Of CheckBox)(form, "CheckBox38").Checked = True

        Find(Of Button)(form, "Button2").PerformClick()

        For Each box As CheckBox In Find(Of GroupBox)(form, "GroupBox1").Controls.OfType(Of CheckBox)()
            AssertGone(box.Name)
        Next
        For Each group As String In {"GroupBox2", "GroupBox3"}
            For Each box As CheckBox In Find(Of GroupBox)(form, group).Controls.OfType(Of CheckBox)()
                AssertWritten(box.Name)
            Next
        Next
    End Sub

End Class
