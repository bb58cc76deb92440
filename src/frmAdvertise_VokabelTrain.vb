Public Class frmAdvertise_VokabelTrain

#Region " Form Event Handlers "

    Private Sub frmAdvertise_VokabelTrain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Falls weniger als 0 Aufrufe des Vokabeltrainers übrig sind, wird
        ' Anz. der verbleibenden Aufrufe als 0 angezeigt, ansonsten wird die aktuelle Zahl angezeigt
        If Optionen.AnzVokabelTr >= 0 Then
            lblAnzVokTr.Text = Optionen.AnzVokabelTr
        Else
            lblAnzVokTr.Text = 0
        End If

    End Sub

#End Region

#Region " Control Event Handlers "

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        Me.Close()

    End Sub

    Private Sub cmdKaufen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKaufen.Click

        ' The dialog stays open after the page is opened.
        Diagnostics.Process.Start("Source\Hilfe\vollvers.html")

    End Sub

#End Region


End Class
