Public Class Form1Tests
    Inherits FormTest

    <Fact>
    Public Sub Load_TicksOnlyTheBoxWhoseKeyHoldsTheExpectedValue()
        Write("Directory\Background\shell\Shutdown\command", "", "shutdown.exe -s -t 00")
        Write("Directory\Background\shell\Restart\command", "", "shutdown.exe -r -t 60")

        Dim form As Form1 = ShowForm1()

        Assert.True(Find(Of CheckBox)(form, "CheckBox1").Checked)
        Assert.False(Find(Of CheckBox)(form, "CheckBox2").Checked)
        Assert.False(Find(Of CheckBox)(form, "CheckBox3").Checked)
    End Sub

    Public Shared ReadOnly Property AllBoxes As IEnumerable(Of Object())
        Get
            Return Boxes.Keys.Select(Function(box) New Object() {box})
        End Get
    End Property

    <Theory, MemberData(NameOf(AllBoxes))>
    Public Sub TickingABoxWritesItsEntry_UntickingDeletesIt(ByVal box As String)
        Find(Of CheckBox)(ShowForm1(), box).Checked = True
        AssertWritten(box)

        Dim reopened As Form1 = ShowForm1()
        Assert.True(Find(Of CheckBox)(reopened, box).Checked)

        Find(Of CheckBox)(reopened, box).Checked = False
        AssertGone(box)
    End Sub

End Class
