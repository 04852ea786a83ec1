Imports System.Globalization
Imports System.Management
''' <summary>
''' The licence of this machine, kept in the licence file (basGestioneFileXMLLicenza, parent node
''' DI2017). The number is the hexadecimal of: machine part + (six anchor digits and the date
''' ddMMyyyy) + 12021971, as frmAttivazioneLicenza.CreaLicenza30GG writes it. Anchor 919999 is the
''' 15-day demo, 929999 the licence for one company, 939999 the one for several companies.
''' </summary>
Public Class Licenza

    Const NodoLicenza As String = "DI2017"
    Const AnchorDemo As String = "919999"
    Const AnchorMonoAzienda As String = "929999"
    Const AnchorMultiAzienda As String = "939999"

    ' Set by ControlloLicenza: the anchor of a number valid on this machine ("" for none) and its date.
    Private mTipo As String = ""
    Private mData As Date

    Public Property NLicenza As String = ""

    'legge la licenza salvata e la rende quella corrente
    Public Function RecuperaLicenza() As String
        NLicenza = mLeggiDatoXml(NodoLicenza, "NLicenza")
        Return NLicenza
    End Function

    Public Function RecuperaGUID() As String
        Return mLeggiDatoXml(NodoLicenza, "GUID")
    End Function

    Public Sub SalvaLicenza()
        mScriviDatoXml(NodoLicenza, "NLicenza", NLicenza)
    End Sub

    ''' <summary>
    ''' Reads NLicenza back into anchor and date. A number made on another machine, or whose anchor
    ''' or date is of no known kind, is no licence.
    ''' </summary>
    Public Sub ControlloLicenza()
        Dim mRecord As String
        Dim mDataLicenza As Date
        ' A number that is no licence counts as a demo whose 15 days are over.
        mTipo = ""
        mData = Date.Today.AddDays(-16)
        Try
            mRecord = CStr(CDec(CLng("&H" & Trim(NLicenza))) - 12021971 - CDec(ParteMacchina()))
        Catch ex As Exception
            Exit Sub
        End Try
        If Len(mRecord) <> 14 Then Exit Sub
        Select Case Left(mRecord, 6)
            Case AnchorDemo, AnchorMonoAzienda, AnchorMultiAzienda
                If Date.TryParseExact(Mid(mRecord, 7, 8), "ddMMyyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, mDataLicenza) Then
                    mTipo = Left(mRecord, 6)
                    mData = mDataLicenza
                End If
        End Select
    End Sub

    'versione dimostrativa: tutto fuorché una licenza completa di questa macchina
    Public Function RestuisciM15GG() As Boolean
        Return Not mLicenza
    End Function

    Public Function RestuisciMultiAzienda() As Boolean
        Return mTipo = AnchorMultiAzienda
    End Function

    Public Function RestituiscimDataAttivazione() As Date
        Return mData
    End Function

    Public ReadOnly Property mLicenza As Boolean
        Get
            Return mTipo = AnchorMonoAzienda Or mTipo = AnchorMultiAzienda
        End Get
    End Property

    'il numero in NLicenza e una licenza completa di questa macchina
    Public Function VerificaNumeroLicenza() As Boolean
        ControlloLicenza()
        Return mLicenza
    End Function

    Public Function CodiceMacchinaRilevato() As String
        Dim SearchString As New ManagementObjectSearcher("Select * From Win32_Processor")
        Dim ManagementObject As Management.ManagementObject
        Dim Moc As ManagementObjectCollection

        Moc = SearchString.Get

        CodiceMacchinaRilevato = ""
        For Each ManagementObject In Moc
            CodiceMacchinaRilevato = ManagementObject("ProcessorID")
        Next

        SearchString = Nothing
        ManagementObject = Nothing
    End Function

    ''' <summary>
    ''' The machine code in decimal, its last 14 digits padded on the right to 14, as
    ''' CreaLicenza30GG computes it.
    ''' </summary>
    Private Function ParteMacchina() As String
        Dim mCM As String
        Dim i As Integer
        mCM = Right(Hex2Dec(CodiceMacchinaRilevato), 14)
        For i = 1 To 14 - Len(mCM)
            mCM = mCM & "0"
        Next
        Return mCM
    End Function

    Private Function Hex2Dec(numero) As String
        Dim potenza, cifra, decimale, i
        decimale = 0
        potenza = Len(numero)
        For i = 1 To potenza
            decimale = decimale * 16
            cifra = Mid(numero, i, 1)
            decimale = decimale + InStr("0123456789ABCDEF", cifra) - 1
        Next i
        Return decimale
    End Function
End Class
