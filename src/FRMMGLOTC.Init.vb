' Sets up the child form. It stores the menu, app and call parameters and chooses DittaCorrente,
' then builds the form. It then creates the BNMGARMD entity, hooks its remote events and runs its
' Init. Finally it passes three call parameters to the entity and returns False if any entity step
' fails.
Imports SytaVan.CLN__STD

Partial Public Class FRMMGLOTC
  Inherits FRM__CHIL

    Public Overloads Function Init(ByRef Menu As CLE__MENU, ByRef Param As CLE__CLDP, Optional ByVal Ditta As String = "", Optional ByRef SharedControls As CLE__EVNT = Nothing) As Boolean
        oMenu = Menu : oApp = oMenu.App
        oCallParams = Param

        ' An empty Ditta argument falls back to the application's own Ditta.
        If (Ditta <> "") Then
            DittaCorrente = Ditta
        Else
            DittaCorrente = oApp.Ditta
        End If

        Me.GctlTipoDoc = ""

        InitializeComponent()

        ' This runs after InitializeComponent, so the designed size becomes the smallest size the
        ' form can shrink to.
        Me.MinimumSize = Me.Size

        Dim strError As String = "", oEntity As Object = Nothing

        'Instanzio Entity
        If Not NTSIstanziaDll(oApp.ServerDir, oApp.NetDir, "BNMGARMD", "BEMGARMD", oEntity, strError, False, "", "") Then
            ' On failure the error text is shown and False is returned before oCleArmd is
            ' assigned.
            oApp.MsgBoxErr(oApp.Tr(Me, 128550728307822408, "ERRORE in fase di creazione Entity:" & vbCrLf & strError))
            Return False
        Else
            Me.oCleArmd = oEntity
            'Gestione per eventuale ambiente remoto
            bRemoting = Menu.Remoting("BNMGARMD", strRemoteServer, strRemotePort)
            'Carico eventi
            AddHandler CType(oCleArmd, CLE__BASN).RemoteEvent, AddressOf GestisciEventiEntity
            'Inizializzo il Database Access corrispondente al mio archivio
            If Not oCleArmd.Init(oApp, oScript, oMenu.oCleComm, "", bRemoting, strRemoteServer, strRemotePort) Then Return False

            ' This is reached only if the entity's Init succeeded; strPar1, strPar2 and dPar1 are
            ' copied into the entity.
            oCleArmd.strPrgParent = oCallParams.strPar1
            oCleArmd.strHlapCodart = oCallParams.strPar2
            oCleArmd.dHlapFase = oCallParams.dPar1
            Return True
        End If
    End Function

End Class ' FRMMGLOTC
