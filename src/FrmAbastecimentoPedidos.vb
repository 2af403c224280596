Public Class FrmAbastecimentoPedidos

End Class
