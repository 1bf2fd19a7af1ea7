' Prepares this child form for use: it stores the menu, application and call parameters, chooses
' the working company, builds the controls, then creates the entity by name, subscribes to its
' events and initializes it. Init returns False and stops early if creating the entity fails,
' showing the error text, or if the entity's own Init fails. Only after a successful entity Init
' are four call-parameter values copied onto the entity.
Option Strict Off
Option Explicit On

Partial Public Class FRMMGHLAT
    Inherits SytaVan.FRM__CHIL

    ''' <summary>
    ''' The WithEvents declarations let handlers that use Handles clauses on these controls receive
    ''' their events.
    ''' </summary>
    Public WithEvents edApx_prenot As SytaVan.NTSTextBoxNum
    Public WithEvents lbApx_esist As SytaVan.NTSLabel
    Public WithEvents edApx_esist As SytaVan.NTSTextBoxNum
    Public WithEvents lbQuantità As SytaVan.NTSLabel
    Public WithEvents lbValore As SytaVan.NTSLabel
    Public WithEvents lbXx_dispnet As SytaVan.NTSLabel
    Public WithEvents edXx_dispnet As SytaVan.NTSTextBoxNum
    Public WithEvents lbXx_dispesec As SytaVan.NTSLabel
    Public WithEvents edXx_dispesec As SytaVan.NTSTextBoxNum
    Public WithEvents lbXx_disp As SytaVan.NTSLabel
    Public WithEvents edXx_disp As SytaVan.NTSTextBoxNum
    Public WithEvents lbApx_dtulsca As SytaVan.NTSLabel
    Public WithEvents lbApx_dtulcar As SytaVan.NTSLabel
    Public WithEvents lbApx_ultpre As SytaVan.NTSLabel
    Public WithEvents edApx_ultpre As SytaVan.NTSTextBoxNum
    Public WithEvents lbXx_costmed As SytaVan.NTSLabel
    Public WithEvents edXx_costmed As SytaVan.NTSTextBoxNum
    Public WithEvents lbApx_peucos As SytaVan.NTSLabel
    Public WithEvents edApx_peucos As SytaVan.NTSTextBoxNum
    Public WithEvents lbApx_ultcos As SytaVan.NTSLabel
    Public WithEvents edApx_ultcos As SytaVan.NTSTextBoxNum
    Public WithEvents lbDisp As SytaVan.NTSLabel
    Public WithEvents edApx_dtulsca As SytaVan.NTSTextBoxData
    Public WithEvents edApx_dtulcar As SytaVan.NTSTextBoxData
    Public WithEvents edXx_impegtot As SytaVan.NTSTextBoxNum
    Public WithEvents edXx_vimpegtot As SytaVan.NTSTextBoxNum
    Public WithEvents lbXx_impegtot As SytaVan.NTSLabel
    Public WithEvents edXx_vordintot As SytaVan.NTSTextBoxNum
    Public WithEvents lbXx_ordintot As SytaVan.NTSLabel
    Public WithEvents edXx_ordintot As SytaVan.NTSTextBoxNum
    Public WithEvents tlbRecordDispVariante As SytaVan.NTSBarButtonItem

    Public Overloads Function Init(ByRef Menu As CLE__MENU, ByRef Param As CLE__CLDP, Optional ByVal Ditta As String = "", Optional ByRef SharedControls As CLE__EVNT = Nothing) As Boolean

        'assegnazioni da fare prima dell'init standard
        oMenu = Menu
        ' oApp must be set here, because the company fallback below reads oApp.Ditta.
        oApp = oMenu.App
        oCallParams = Param

        'Risorse Form...
        If Ditta <> "" Then
            ' A non-empty Ditta argument wins, while an empty one falls back to the application's
            ' current company.
            DittaCorrente = Ditta
        Else
            DittaCorrente = oApp.Ditta
        End If
        'tipo doc trattato dalla gestione allegati
        Me.GctlTipoDoc = ""

        InitializeComponent()

        'Ricopio la dimensione minima nella MinimumSize, che non può essere
        'impostata nella scheda delle proprietà
        Me.MinimumSize = Me.Size

        'instanzia entity
        Dim sNomEntity As String = "BNMGARMD"
        Dim sErrEntity As String = ""
        Dim objEntity As Object = Nothing
        ' When creation fails, the error text from sErrEntity is shown and Init returns False,
        ' leaving oCleArmd unassigned.
        If Not NTSIstanziaDll(oApp.ServerDir, oApp.NetDir, sNomEntity, "BEMGARMD", objEntity, sErrEntity, False, "", "") Then
            oApp.MsgBoxErr(oApp.Tr(Me, 128550728307822408, "ERRORE in fase di creazione Entity:" & vbCrLf & sErrEntity))
            Return False
        End If
        Me.oCleArmd = CType(objEntity, CLEMGARMD)

        'questa property serve a capire in post canc se è da rifare reset
        'sulle form  (senza rete le cancellazioni vanno a modificare
        'più record del DB)
        bRemoting = Menu.Remoting(sNomEntity, strRemoteServer, strRemotePort)


        'chiaamre init entity
        AddHandler oCleArmd.RemoteEvent, AddressOf GestisciEventiEntity
        ' The RemoteEvent handler is attached before the entity's Init runs, so events raised
        ' during Init already reach GestisciEventiEntity.
        If Not oCleArmd.Init(oApp, oScript, oMenu.oCleComm, "", bRemoting, strRemoteServer, strRemotePort) Then
            Return False
        Else
            ' Mapping from the call parameters: strPar1 goes to strPrgParent, dPar1 to
            ' dHlatPerqta, strPar2 to strHlatCodart, and dPar2 to dHlatFase.
            oCleArmd.strPrgParent = oCallParams.strPar1
            oCleArmd.dHlatPerqta = oCallParams.dPar1
            oCleArmd.strHlatCodart = oCallParams.strPar2
            oCleArmd.dHlatFase = oCallParams.dPar2

            Return True
        End If

    End Function
End Class
