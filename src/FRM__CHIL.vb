''' <summary>
''' Base form of every child screen: the application, menu and company it works for, the first
''' activation, the zoom, the help key, and the messages its entity raises.
''' </summary>
Public Class FRM__CHIL
    Inherits DevExpress.XtraEditors.XtraForm

    Public oApp As CLE__APP
    Public oMenu As CLE__MENU
    Public oScript As Object
    Public DittaCorrente As String = ""
    Public bRemoting As Boolean
    Public strRemoteServer As String = ""
    Public strRemotePort As String = ""
    Public GctlTipoDoc As String = ""
    Public HelpContext As String = ""
    Public NTSLastControlFocussed As Control
    Public dttSmartArt As New DataTable
    Public frmPopup As New DevExpress.XtraEditors.XtraForm
    Public frmAuto As New DevExpress.XtraEditors.XtraForm
    Private bActivated As Boolean

    ''' <summary>Raised once, the first time the form is activated or shown (a form is not always activated).</summary>
    Public Event ActivatedFirst As EventHandler

    Public Sub New()
        KeyPreview = True
    End Sub

    Protected Overrides Sub OnActivated(ByVal e As EventArgs)
        MyBase.OnActivated(e)
        PrimaAttivazione(e)
    End Sub

    Protected Overrides Sub OnShown(ByVal e As EventArgs)
        MyBase.OnShown(e)
        PrimaAttivazione(e)
    End Sub

    Private Sub PrimaAttivazione(ByVal e As EventArgs)
        If bActivated Then Return
        bActivated = True
        RaiseEvent ActivatedFirst(Me, e)
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        If keyData <> Keys.F1 Then Return MyBase.ProcessCmdKey(msg, keyData)
        ApriGuida()
        Return True
    End Function

    ''' <summary>Opens the form's help page, from the help folder.</summary>
    Public Overridable Sub ApriGuida()
        Dim strFile As String = IO.Path.Combine(oApp.HelpDir, Name & If(HelpContext <> "", "_" & HelpContext, "") & ".html")
        If IO.File.Exists(strFile) Then
            Process.Start(strFile)
        Else
            oApp.MsgBoxInfo(oApp.Tr(Me, 0, "Guida non disponibile: " & strFile))
        End If
    End Sub

    Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
        MyBase.OnControlAdded(e)
        AddHandler e.Control.Enter, AddressOf Controllo_Enter
    End Sub

    Private Sub Controllo_Enter(ByVal sender As Object, ByVal e As EventArgs)
        NTSLastControlFocussed = CType(sender, Control)
    End Sub

    ''' <summary>Suspends the layout while the controls are set up, and resumes it.</summary>
    Public Sub InitControlsBeginEndInit(ByVal oForm As Control, ByVal bEnd As Boolean)
        If bEnd Then oForm.ResumeLayout() Else oForm.SuspendLayout()
    End Sub

    ''' <summary>Writes what the last control holds into its data: editors, bindings, grid rows.</summary>
    Public Sub ValidaLastControl()
        For Each c As Control In Controlli(Me)
            For Each b As Binding In c.DataBindings
                b.WriteValue()
                b.BindingManagerBase.EndCurrentEdit()
            Next
            If TypeOf c Is NTSGrid Then
                Dim g As NTSGrid = CType(c, NTSGrid)
                If TypeOf g.MainView Is NTSGridView Then CType(g.MainView, NTSGridView).UpdateCurrentRow()
                If TypeOf g.DataSource Is BindingSource Then CType(g.DataSource, BindingSource).EndEdit()
            End If
        Next
    End Sub

    ''' <summary>The operator's rules on the controls: none are configured here.</summary>
    Public Sub GctlSetRoules()
    End Sub

    ''' <summary>The operator's rules on the values to save: none are configured, so they pass.</summary>
    Public Function GctlControllaOutNotEqual() As Boolean
        Return True
    End Function

    ''' <summary>Enables the control, and shows it when bVisibile, unless the operator's rules keep it off.</summary>
    Public Sub GctlSetVisEnab(ByVal oCtrl As Object, ByVal bVisibile As Boolean)
        oCtrl.Enabled = True
        If bVisibile Then oCtrl.Visible = True
    End Sub

    ''' <summary>The operator's script for the event: none is configured here.</summary>
    Public Function NTSScriptExec(ByVal strEvento As String, ByVal oForm As Object, Optional ByVal oParam As Object = Nothing) As Object
        Return Nothing
    End Function

    ''' <summary>The control the zoom works on: the active one (its grid, for a cell's editor), or the last one that had the focus.</summary>
    Public Function NTSFindControlForZoom() As Control
        Dim c As Control = ActiveControl
        While c IsNot Nothing AndAlso TypeOf c Is ContainerControl AndAlso CType(c, ContainerControl).ActiveControl IsNot Nothing
            c = CType(c, ContainerControl).ActiveControl
        End While
        Dim g As Control = c
        While g IsNot Nothing AndAlso TypeOf g IsNot NTSGrid
            g = g.Parent
        End While
        If g IsNot Nothing Then c = g
        If c Is Nothing OrElse c Is Me Then c = NTSLastControlFocussed
        Return c
    End Function

    ''' <summary>The value the zoom starts from.</summary>
    Public Sub SetFastZoom(ByVal strValore As String, ByRef oPatb As CLE__PATB)
        oPatb.strFastZoom = strValore
    End Sub

    ''' <summary>The standard zoom of the focused grid column: the codes of its table; the chosen one goes into the cell.</summary>
    Public Sub NTSCallStandardZoom()
        Dim c As Control = NTSFindControlForZoom()
        If TypeOf c IsNot NTSGrid Then Return
        Dim grv As NTSGridView = TryCast(CType(c, NTSGrid).MainView, NTSGridView)
        Dim col As NTSGridColumn = TryCast(grv?.FocusedColumn, NTSGridColumn)
        If col Is Nothing OrElse col.NTSTabe = 0 OrElse Not col.CanEdit Then Return
        NTSZOOM.strIn = NTSCStr(grv.EditingValue)
        If NTSZOOM.ZoomTabe(col.NTSTabe, DittaCorrente) AndAlso NTSZOOM.strIn <> NTSCStr(grv.EditingValue) Then
            grv.SetFocusedRowCellValue(col, NTSZOOM.strIn)
        End If
    End Sub

    ''' <summary>Shows what the entity raises; a question's answer goes back in e.RetValue.</summary>
    Public Overridable Sub GestisciEventiEntity(ByVal sender As Object, ByRef e As NTSEventArgs)
        Select Case e.ClassType
            Case NTSEventArgs.TipoErrore
                oApp.MsgBoxErr(e.Message)
            Case NTSEventArgs.TipoDomanda
                e.RetValue = If(oApp.MsgBoxInfoYesNo_DefYes(e.Message) = DialogResult.Yes, "Y", "N")
            Case Else
                oApp.MsgBoxInfo(e.Message)
        End Select
    End Sub
End Class
