' Finestra mai mostrata: lstvLista tiene i fogli salvati da unire (percorso e indice "000").
Public Class frmLista

End Class
