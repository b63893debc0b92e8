' A settings form whose buttons check or uncheck every check box placed directly in GroupBox1,
' GroupBox2 and GroupBox3 by way of the shared SetChecked helper. A third button closes the form,
' and a menu item shows the about box. The window's class style gets one extra bit on top of the
' base settings.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox15 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' CheckBox35 to CheckBox38 are switched by the buttons only if they sit directly inside one of
    ''' the three groups.
    ''' </summary>
    Friend WithEvents CheckBox35 As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox16 As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBox37 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox36 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox38 As System.Windows.Forms.CheckBox

    '================================================
    'プロパティのオーバーライト
    '================================================
#Region "不要なメッセージをはじく"
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        <System.Security.Permissions.SecurityPermission(System.Security.Permissions.SecurityAction.LinkDemand, Flags:=System.Security.Permissions.SecurityPermissionFlag.UnmanagedCode)> _
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' Or keeps every class-style bit that the base form already set and adds &H200; a
            ' plain assignment would drop those bits.
            cp.ClassStyle = cp.ClassStyle Or &H200
            Return cp
        End Get
    End Property
#End Region

    '================================================
    'アバウトボックス表示
    '================================================
    Private Sub ToolStripMenuItem_Click(ByVal sender As System.Object, _
                                        ByVal e As System.EventArgs) Handles ToolStripMenuItem.Click
        ' My.Forms returns a default instance, so clicking again shows the same AboutBox1 and does
        ' not create another one.
        Call My.Forms.AboutBox1.Show()
    End Sub

    '================================================
    '自動カスタマイズ
    '================================================
    Private Sub Button1_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) Handles Button1.Click
        ' Each box's own CheckedChanged handler writes its entry.
        Call SetChecked(GroupBox1, True)
        Call SetChecked(GroupBox2, True)
        Call SetChecked(GroupBox3, True)
    End Sub

    '================================================
    '元に戻す
    '================================================
    Private Sub Button2_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) Handles Button2.Click
        ' Windows shows the 基本項目 and 新規作成 entries and none of the 追加項目.
        Call SetChecked(GroupBox2, True)
        Call SetChecked(GroupBox3, True)
        ' This clears GroupBox1 after GroupBox2 and GroupBox3 are checked, giving the state
        ' described above.
        Call SetChecked(GroupBox1, False)
    End Sub

    '================================================
    '閉じる
    '================================================
    Private Sub Button3_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) Handles Button3.Click
        ' Close raises FormClosing first, so a handler there can still cancel it.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only direct children of the group are visited, so a check box nested in a panel inside it is
    ''' skipped. Setting Checked to the value it already has raises no CheckedChanged event.
    ''' </summary>
    Private Sub SetChecked(ByVal group As GroupBox, ByVal value As Boolean)
        For Each item As Control In group.Controls
            If TypeOf item Is CheckBox Then
                DirectCast(item, CheckBox).Checked = value
            End If
        Next
    End Sub

End Class
