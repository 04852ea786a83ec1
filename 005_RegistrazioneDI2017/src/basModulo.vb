''' <summary>
''' Flags the activation wizard writes when it closes: Uscita (the wizard is over), StoUscendo (left
''' by Esci or purchase) and LicenzaCorretta.
''' </summary>
Public Module basModulo
    Public Uscita As Boolean
    Public StoUscendo As Boolean
    Public LicenzaCorretta As Boolean
End Module
