''' <summary>
''' Edits the shared options in mdlDatenInOut.Optionen through two check boxes and a pair of
''' language radio buttons. On load the controls are filled from the options and the captions are
''' set in the stored language. OK writes the control states back and closes the form.
''' </summary>
Public Class frmOptionen

    Private Sub frmOptionen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        chkSonderz.Checked = mdlDatenInOut.Optionen.AnzeigeSonderz
        chkGrossKlein.Checked = mdlDatenInOut.Optionen.GrossKleinSchr
        ' Any stored language other than "schwedisch" selects the German button, so an unknown
        ' value falls back to German.
        If mdlDatenInOut.Optionen.Sprache = "schwedisch" Then
            rdbSchwed.Checked = True
        Else
            rdbDeutsch.Checked = True
        End If
        ' Captions follow the stored language, not the button just checked, so switching language
        ' here does not relabel this open form.
        Sprache_Einstellen_Optionen()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        mdlDatenInOut.Optionen.AnzeigeSonderz = chkSonderz.Checked
        mdlDatenInOut.Optionen.GrossKleinSchr = chkGrossKlein.Checked
        If rdbSchwed.Checked Then
            mdlDatenInOut.Optionen.Sprache = "schwedisch"
        Else
            ' Whenever Swedish is not checked, "deutsch" is stored; frmStatistik tests for exactly
            ' this spelling, so both strings must stay in step.
            mdlDatenInOut.Optionen.Sprache = "deutsch"
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Any value other than "schwedisch" gives the German captions.
    ''' </summary>
    Public Sub Sprache_Einstellen_Optionen()
        If mdlDatenInOut.Optionen.Sprache = "schwedisch" Then
            Me.Text = "Alternativ"
            grpSprache.Text = "Språk"
            rdbSchwed.Text = "Svenska"
            rdbDeutsch.Text = "Tyska"
            chkSonderz.Text = "Visa specialtecken"
            chkGrossKlein.Text = "Beaktande stor bokstav"
        Else
            Me.Text = "Optionen"
            grpSprache.Text = "Sprache"
            rdbSchwed.Text = "Schwedisch"
            rdbDeutsch.Text = "Deutsch"
            chkSonderz.Text = "Sonderzeichen anzeigen"
            chkGrossKlein.Text = "Groß- / Kleinschreibung beachten"
        End If
    End Sub
End Class
