Imports Npgsql

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>The application as a test runs it: its messages are recorded and answered from queues.</summary>
Public Class TestApp
    Inherits CLE__APP

    Public Const Ditta_ As String = "PROVA"
    Public Messaggi As New List(Of String)
    Public Risposte As New Queue(Of DialogResult)
    Public Input As New Queue(Of String)
    Public Zoom As Func(Of DataTable, DataRow)

    Public Sub New()
        ConnectionString = "Host=localhost;Port=5432;Database=" & If(Environment.GetEnvironmentVariable("SYTAVAN_DBNAME"), "sytavan") & ";Username=sytavan;Password=sytavan"
        Ditta = Ditta_
        User = "tester"
        PrintDir = IO.Path.Combine(IO.Path.GetTempPath(), "sytavan-print")
    End Sub

    Public Overrides Sub MsgBoxErr(ByVal strMessage As String)
        Messaggi.Add("ERR:" & strMessage)
    End Sub

    Public Overrides Sub MsgBoxInfo(ByVal strMessage As String)
        Messaggi.Add("INFO:" & strMessage)
    End Sub

    Public Overrides Function MsgBoxInfoYesNo_DefYes(ByVal strMessage As String) As DialogResult
        Messaggi.Add("ASK:" & strMessage)
        Return If(Risposte.Count > 0, Risposte.Dequeue(), DialogResult.Yes)
    End Function

    Public Overrides Function InputBoxNew(ByVal strPrompt As String, Optional ByVal strDefault As String = "") As String
        Messaggi.Add("INPUT:" & strPrompt)
        Return If(Input.Count > 0, Input.Dequeue(), strDefault)
    End Function

    Public Overrides Function ZoomScegli(ByVal strTitolo As String, ByVal dtt As DataTable) As DataRow
        Messaggi.Add("ZOOM:" & strTitolo)
        Return If(Zoom Is Nothing, Nothing, Zoom(dtt))
    End Function

    ''' <summary>True when a recorded message contains the text.</summary>
    Public Function Detto(ByVal strTesto As String) As Boolean
        Return Messaggi.Any(Function(m) m.Contains(strTesto))
    End Function

    ''' <summary>Runs SQL on the test database; the values go in as @p0, @p1, ...</summary>
    Public Function Sql(ByVal strSQL As String, ByVal ParamArray aParam() As Object) As DataTable
        Dim oBase As New CLE__BASN
        oBase.Init(Me, Nothing, Nothing, "", False, "", "")
        Return oBase.ApriTabella(strSQL, aParam)
    End Function

    ''' <summary>Opens a form of the program through the menu, as the start does, and lets it load.</summary>
    Public Function Apri(Of T As Form)(ByVal oParam As CLE__CLDP) As T
        Dim oMenu As New CLE__MENU(Me)
        Dim frm As Form = oMenu.RunChild("SytaVan", GetType(T).Name, "", Ditta, "", "", oParam, "", True, True)
        Application.DoEvents()
        Return CType(frm, T)
    End Function
End Class
