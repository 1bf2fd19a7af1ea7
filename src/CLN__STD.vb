Imports System.Runtime.CompilerServices

''' <summary>Common functions of every program: conversions, errors, entities, forms and data binding.</summary>
Public Module CLN__STD

    ''' <summary>Length of an article code.</summary>
    Public CodartMaxLen As Integer = 50

    ''' <summary>The reduced interface for small installations: not in use here.</summary>
    Public FRIENDLY As Boolean = False

    Public Function NTSCStr(ByVal o As Object) As String
        If o Is Nothing OrElse IsDBNull(o) Then Return ""
        Return o.ToString()
    End Function

    Public Function NTSCInt(ByVal o As Object) As Integer
        If o Is Nothing OrElse IsDBNull(o) Then Return 0
        If TypeOf o Is Boolean Then Return If(CBool(o), -1, 0)
        Dim s As String = o.ToString().Trim()
        If s = "" Then Return 0
        Dim d As Decimal
        If Decimal.TryParse(s, d) Then Return CInt(Math.Truncate(d))
        Return CInt(Val(s))
    End Function

    Public Function NTSCDec(ByVal o As Object) As Decimal
        If o Is Nothing OrElse IsDBNull(o) Then Return 0
        If TypeOf o Is Boolean Then Return If(CBool(o), -1, 0)
        Dim d As Decimal
        If Decimal.TryParse(o.ToString().Trim(), d) Then Return d
        Return CDec(Val(o.ToString()))
    End Function

    ''' <summary>The text as a quoted literal, for report selection formulas.</summary>
    Public Function CStrSQL(ByVal o As Object) As String
        Return "'" & NTSCStr(o).Replace("'", "''") & "'"
    End Function

    ''' <summary>The text of the string in the operator's language: as given.</summary>
    <Extension()>
    Public Function Tr(ByVal strText As String) As String
        Return strText
    End Function

    ''' <summary>Writes the error to the log file, shows it when asked, and returns its text.</summary>
    Public Function GestError(ByVal ex As Exception, ByVal oForm As Object, Optional ByVal strInfo As String = "", Optional ByVal strInfoError As String = "", Optional ByVal strLogFile As String = "", Optional ByVal bShow As Boolean = True) As String
        Dim strMsg As String = ex.Message
        Try
            If strLogFile <> "" Then
                IO.File.AppendAllText(strLogFile, Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & If(oForm Is Nothing, "", oForm.GetType.Name & " ") & strInfo & " " & strInfoError & vbCrLf & ex.ToString() & vbCrLf)
            End If
        Catch
        End Try
        If bShow Then
            Dim app As CLE__APP = Nothing
            If TypeOf oForm Is FRM__CHIL Then app = CType(oForm, FRM__CHIL).oApp
            If app IsNot Nothing Then app.MsgBoxErr(strMsg) Else MessageBox.Show(strMsg)
        End If
        Return strMsg
    End Function

    ''' <summary>
    ''' Creates the entity class of the program by name from this assembly ("BEMGARMD" gives
    ''' CLEMGARMD); no DLLs are loaded.
    ''' </summary>
    Public Function NTSIstanziaDll(ByVal strServerDir As String, ByVal strNetDir As String, ByVal strDll As String, ByVal strClasse As String, ByRef oObj As Object, ByRef strErrore As String, Optional ByVal bRemoting As Boolean = False, Optional ByVal strRemoteServer As String = "", Optional ByVal strRemotePort As String = "") As Boolean
        Dim t As Type = GetType(CLN__STD).Assembly.GetType("SytaVan.CL" & Mid(strClasse, 2), False, True)
        If t Is Nothing Then
            strErrore = "Classe " & strClasse & " non presente"
            Return False
        End If
        oObj = Activator.CreateInstance(t)
        Return True
    End Function

    ''' <summary>A new, not yet initialised, form of this assembly by name.</summary>
    Public Function NTSNewFormModal(ByVal strForm As String) As Form
        Dim t As Type = GetType(CLN__STD).Assembly.GetType("SytaVan." & strForm, False, True)
        If t Is Nothing OrElse Not GetType(Form).IsAssignableFrom(t) Then Return Nothing
        Return CType(Activator.CreateInstance(t), Form)
    End Function

    ''' <summary>The report's own formula joined with the selection of the program.</summary>
    Public Function CrpeResolveFormula(ByVal oForm As Object, ByVal strFormula As String, ByVal strSelezione As String) As String
        If Trim(strFormula) = "" Then Return strSelezione
        If Trim(strSelezione) = "" Then Return strFormula
        Return "(" & strFormula & ") And (" & strSelezione & ")"
    End Function

    ''' <summary>Every control inside ctrl, at any depth.</summary>
    Friend Iterator Function Controlli(ByVal ctrl As Control) As IEnumerable(Of Control)
        For Each c As Control In ctrl.Controls
            Yield c
            For Each cc As Control In Controlli(c)
                Yield cc
            Next
        Next
    End Function

    ''' <summary>Binds each control whose NTSDbField is "table.column" to that column of the source.</summary>
    Public Sub NTSFormAddDataBinding(ByVal dcSource As BindingSource, ByVal oForm As Control)
        For Each c As Control In Controlli(oForm)
            Dim strField As String = ""
            If TypeOf c Is INTSDbControl Then strField = CType(c, INTSDbControl).NTSDbField
            If strField = "" OrElse strField.IndexOf("."c) < 0 Then Continue For
            CType(c, INTSDbControl).NTSBind(dcSource, strField.Substring(strField.IndexOf("."c) + 1))
        Next
        ' Mono's bindings do not show a row put back by RejectChanges again: they are refreshed then.
        Dim dtt As DataTable = TryCast(TryCast(dcSource.List, DataView)?.Table, DataTable)
        If dtt IsNot Nothing AndAlso Not dtt.ExtendedProperties.Contains("NTSRipristina") Then
            dtt.ExtendedProperties("NTSRipristina") = True
            AddHandler dtt.RowChanged, Sub(s, e) If e.Action = DataRowAction.Rollback Then dcSource.ResetBindings(False)
        End If
    End Sub

    Public Sub NTSFormClearDataBinding(ByVal oForm As Control)
        For Each c As Control In Controlli(oForm)
            If TypeOf c Is INTSDbControl Then c.DataBindings.Clear()
        Next
    End Sub

End Module
