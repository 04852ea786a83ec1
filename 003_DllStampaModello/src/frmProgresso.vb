' Piccola finestra di attesa mostrata durante la creazione del file PDF.
Public Class frmProgresso

End Class
