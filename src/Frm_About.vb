''' <summary>
''' Fills the about window's caption, labels and button at load time from label constants and the
''' assembly's product information, and closes the window when OK is pressed.
''' </summary>
Public Class Frm_About
    Private Sub Frm_About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = FRM_ABOUT_TITLE & " " & My.Application.Info.ProductName
        LBL_Nome.Text = FRM_ABOUT_NOME & ": " & My.Application.Info.ProductName
        LBL_Versione.Text = FRM_ABOUT_VERSIONE & ": " & My.Application.Info.Version.ToString
        LBL_Copyright.Text = FRM_ABOUT_COPYRIGHT & ": " & My.Application.Info.Copyright
        LBL_Societa.Text = FRM_ABOUT_SOCIETA & ": " & My.Application.Info.CompanyName
        BT_OK.Text = FRM_ABOUT_OK
    End Sub
    Private Sub BT_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_OK.Click
        Me.Close()
    End Sub
End Class
