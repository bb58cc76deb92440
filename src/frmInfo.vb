''' <summary>
''' Info dialog that shows MsgTitle as its heading when loaded and closes itself when OK is clicked.
''' </summary>
Public Class frmInfo

    Private Sub frmInfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblTitel.Text = MsgTitle
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub

End Class
