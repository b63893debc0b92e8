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

End Class
