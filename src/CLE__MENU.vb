''' <summary>
''' The menu: opens the child programs, reads and writes the settings, reads codes and the release,
''' gives the company's licensed modules, and drives the report engine.
''' </summary>
Public Class CLE__MENU
    Public App As CLE__APP
    Public oCleComm As CLE__BASN

    Public Sub New(ByVal oApp As CLE__APP)
        App = oApp
        oCleComm = New CLE__BASN
        oCleComm.Init(oApp, Nothing, Nothing, "", False, "", "")
        NTSZOOM.oMenu = Me
    End Sub

    ''' <summary>No remote entity is configured: the entity runs here.</summary>
    Public Function Remoting(ByVal strDll As String, ByRef strRemoteServer As String, ByRef strRemotePort As String) As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Creates the named form of this assembly, initialises it with the call parameters and shows it;
    ''' a program that is not in this assembly is reported. Returns the form, or Nothing.
    ''' </summary>
    Public Function RunChild(ByVal strAssembly As String, ByVal strForm As String, ByVal strTitolo As String, ByVal strDitta As String, ByVal strOpzioni As String, ByVal strEntity As String, ByVal oParam As CLE__CLDP, ByVal strParam As String, ByVal bOpzione1 As Boolean, ByVal bOpzione2 As Boolean) As Form
        Dim frm As Form = Nothing
        If String.Equals(strAssembly, "SytaVan", StringComparison.OrdinalIgnoreCase) Then frm = NTSNewFormModal(strForm)
        If frm Is Nothing Then
            App.MsgBoxErr(App.Tr(Nothing, 0, "Il programma " & strForm & " non è presente."))
            Return Nothing
        End If
        If oParam Is Nothing Then oParam = New CLE__CLDP With {.strParam = strParam}
        oParam.Ditta = strDitta
        If Not CObj(frm).Init(Me, oParam, strDitta) Then
            frm.Dispose()
            Return Nothing
        End If
        If Trim(strTitolo) <> "" Then frm.Text = strTitolo
        frm.Show()
        Return frm
    End Function

    ''' <summary>The setting of the operator, else the common one, else the default.</summary>
    Public Function GetSettingBus(ByVal strProg As String, ByVal strSezione As String, ByVal strSub As String, ByVal strChiave As String, ByVal strDefault As String, ByVal strTipo As String, ByVal strDefault2 As String) As String
        Dim dtt As DataTable = oCleComm.ApriTabella("SELECT ts_valore FROM setting WHERE lower(ts_prog) = lower(@p0) AND lower(ts_sezione) = lower(@p1) AND lower(ts_chiave) = lower(@p2) AND ts_opnome IN (@p3, '') ORDER BY ts_opnome DESC", strProg, strSezione, strChiave, App.User)
        If dtt.Rows.Count = 0 Then Return strDefault
        Return NTSCStr(dtt.Rows(0)!ts_valore)
    End Function

    ''' <summary>Writes the operator's setting.</summary>
    Public Sub SaveSettingBus(ByVal strProg As String, ByVal strSezione As String, ByVal strSub As String, ByVal strChiave As String, ByVal strValore As String, ByVal strTipo As String, ByVal strOpz1 As String, ByVal strOpz2 As String, ByVal strOpz3 As String)
        oCleComm.Esegui("DELETE FROM setting WHERE lower(ts_prog) = lower(@p0) AND lower(ts_sezione) = lower(@p1) AND lower(ts_chiave) = lower(@p2) AND ts_opnome = @p3", strProg, strSezione, strChiave, App.User)
        oCleComm.Esegui("INSERT INTO setting (ts_prog, ts_sezione, ts_chiave, ts_opnome, ts_valore) VALUES (@p0, @p1, @p2, @p3, @p4)", strProg, strSezione, strChiave, App.User, strValore)
    End Sub

    ''' <summary>Reads the row of a code (an article of ARTICO); False when there is none.</summary>
    Public Function ValCodiceDb(ByVal strCodice As String, ByVal strDitta As String, ByVal strTabella As String, ByVal strTipo As String, ByRef strDescr As String, ByRef dttOut As DataTable, ByVal strOpz1 As String, ByVal strOpz2 As String, ByVal strOpz3 As String) As Boolean
        Select Case strTabella.ToUpper
            Case "ARTICO"
                dttOut = oCleComm.ApriTabella("SELECT * FROM artico WHERE codditt = @p0 AND ar_codart = @p1", strDitta, strCodice)
                If dttOut.Rows.Count > 0 Then strDescr = NTSCStr(dttOut.Rows(0)!ar_descr)
            Case Else
                Return False
        End Select
        Return dttOut.Rows.Count > 0
    End Function

    ''' <summary>The release of the program's database: rel_maior, rel_pers.</summary>
    Public Sub GetBusRelease(ByRef dttRelease As DataTable)
        dttRelease = oCleComm.ApriTabella("SELECT rel_maior, rel_pers FROM busrelease")
    End Sub

    ''' <summary>The modules the company's licence enables: there is no licence here, so none.</summary>
    Public Function ModuliDittaDitt(ByVal strDitta As String) As Integer
        Return 0
    End Function

    ''' <summary>The supplementary modules the company's licence enables: none.</summary>
    Public Function ModuliSupDittaDitt(ByVal strDitta As String) As Integer
        Return 0
    End Function

    ''' <summary>The report jobs ReportPEInit opened: report, title, destination, selection formula, owner form.</summary>
    Private ReadOnly dicReport As New Dictionary(Of Integer, Object())
    Private nUltimoReport As Integer
    ''' <summary>The printer the operator chose in the printer setup, for the session.</summary>
    Public PrinterSettings As System.Drawing.Printing.PrinterSettings

    ''' <summary>
    ''' Opens the report strReport for the destination (0 preview, 1 print to the print folder) and
    ''' returns its jobs as ss(0, i) job, ss(1, i) report, ss(2, i) the report's own selection formula
    ''' (none here), for i from 1.
    ''' </summary>
    Public Function ReportPEInit(ByVal strDitta As String, ByVal oForm As Object, ByVal strProg As String, ByVal strSezione As String, ByVal strOpz As String, ByVal nOpz As Integer, ByVal nDestin As Integer, ByVal strReport As String, ByVal bOpz1 As Boolean, ByVal strTitolo As String, ByVal bOpz2 As Boolean) As Object
        nUltimoReport += 1
        dicReport(nUltimoReport) = New Object() {strReport, strTitolo, nDestin, "", oForm}
        Dim ss(2, 1) As Object
        ss(0, 1) = nUltimoReport
        ss(1, 1) = strReport
        ss(2, 1) = ""
        Return ss
    End Function

    ''' <summary>Sets the selection formula of the job; 1 when done.</summary>
    Public Function PESetSelectionFormula(ByVal nJob As Integer, ByVal strFormula As String) As Integer
        If Not dicReport.ContainsKey(nJob) Then Return 0
        dicReport(nJob)(3) = strFormula
        Return 1
    End Function

    Private Shared ReadOnly rxTermine As New System.Text.RegularExpressions.Regex("\{(\w+)\.(\w+)\}\s*(=|<>|>=|<=|>|<)\s*('(?:[^']|'')*'|-?\d+(?:\.\d+)?)")

    ''' <summary>
    ''' Prints the job: its selection formula ({TABLE.col} = 'value' And ..., with parentheses) becomes
    ''' a parameterised query of the table, whose rows the report engine lists. 1 when printed.
    ''' </summary>
    Public Function ReportPEVai(ByVal nJob As Integer) As Integer
        If Not dicReport.ContainsKey(nJob) Then Return 0
        Dim job() As Object = dicReport(nJob)
        dicReport.Remove(nJob)
        Dim strFormula As String = NTSCStr(job(3))
        Dim strTabella As String = ""
        Dim valori As New List(Of Object)
        Dim bValida As Boolean = True
        Dim strWhere As String = rxTermine.Replace(strFormula, Function(m)
                                                                    If strTabella = "" Then strTabella = m.Groups(1).Value
                                                                    If Not String.Equals(strTabella, m.Groups(1).Value, StringComparison.OrdinalIgnoreCase) Then bValida = False
                                                                    Dim strVal As String = m.Groups(4).Value
                                                                    If strVal.StartsWith("'") Then
                                                                        valori.Add(strVal.Substring(1, strVal.Length - 2).Replace("''", "'"))
                                                                    Else
                                                                        valori.Add(Decimal.Parse(strVal, Globalization.CultureInfo.InvariantCulture))
                                                                    End If
                                                                    Return m.Groups(2).Value.ToLower & " " & m.Groups(3).Value & " @p" & (valori.Count - 1)
                                                                End Function)
        Dim strResto As String = System.Text.RegularExpressions.Regex.Replace(strWhere, "\w+ (=|<>|>=|<=|>|<) @p\d+|(?i:\band\b)|[()\s]", "")
        If strTabella = "" OrElse Not bValida OrElse strResto <> "" Then
            App.MsgBoxErr(App.Tr(Nothing, 0, "Formula di selezione non gestita dalla stampa: " & strFormula))
            Return 0
        End If
        strWhere = System.Text.RegularExpressions.Regex.Replace(strWhere, "(?i)\band\b", "AND")
        Dim dtt As DataTable = oCleComm.ApriTabella("SELECT * FROM " & strTabella.ToLower & " WHERE " & strWhere, valori.ToArray())
        Crpe.PrintEngine.Stampa(NTSCStr(job(0)), NTSCStr(job(1)), strFormula, CInt(job(2)), dtt, App.PrintDir, TryCast(job(4), Form), Nothing)
        Return 1
    End Function

    ''' <summary>The printer setup: the system's print dialog; the choice is kept for the session.</summary>
    Public Sub ReportImposta(ByVal oForm As Object)
        Try
            Using dlg As New PrintDialog
                dlg.PrinterSettings = If(PrinterSettings, New System.Drawing.Printing.PrinterSettings)
                If dlg.ShowDialog(TryCast(oForm, IWin32Window)) = DialogResult.OK Then PrinterSettings = dlg.PrinterSettings
            End Using
        Catch ex As Exception
            App.MsgBoxErr(App.Tr(Nothing, 0, "Impostazione della stampante non riuscita: " & ex.Message))
        End Try
    End Sub
End Class
