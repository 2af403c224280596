''' <summary>
''' Combines with the Partial designer class, which builds the header controls.
''' </summary>
Public Class FrmPrametrosProdutos

End Class
