''' <summary>
''' On load, fills the header labels with a title, a version and the logged-in user read from
''' FrmLogin.
''' </summary>
Public Class FrmGrafana

    Private Sub FrmGrafana_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        lbl_titulo.Text = "Painel Dashboard"
        lbl_versao.Text = "2.0.3.7"
        ' Reparented labels draw on top of PBCabecalho, and their positions become relative to it.
        lbl_titulo.Parent = PBCabecalho
        lbl_versao.Parent = PBCabecalho
        lbl_usuario_logado.Parent = PBCabecalho
        lbl_usuario_logado.Text = FrmLogin.var_cdusur & " " & FrmLogin.var_usuario
    End Sub
End Class
