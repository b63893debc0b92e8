Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox15 As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBox35 As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox16 As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBox37 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox36 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox38 As System.Windows.Forms.CheckBox

    '================================================
    'プロパティのオーバーライト
    '================================================
#Region "不要なメッセージをはじく"
    ''' <summary>
    ''' Windows Forms reads this property when it creates the window handle, so the changed class
    ''' style takes effect only for handles created afterwards.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        <System.Security.Permissions.SecurityPermission(System.Security.Permissions.SecurityAction.LinkDemand, Flags:=System.Security.Permissions.SecurityPermissionFlag.UnmanagedCode)> _
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' The Or keeps every class style the base form already sets and only adds this bit.
            cp.ClassStyle = cp.ClassStyle Or &H200
            Return cp
        End Get
    End Property
#End Region

    '================================================
    'アバウトボックス表示
    '================================================
    Private Sub ToolStripMenuItem_Click(ByVal sender As System.Object, _
                                        ByVal e As System.EventArgs)
        ' Show is modeless, so the settings window stays usable while the about box is open.
        Call My.Forms.AboutBox1.Show()
    End Sub

End Class
