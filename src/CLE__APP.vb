Imports System.Configuration
Imports Npgsql

''' <summary>
''' The application: company, operator, folders, number formats, texts, the message and input
''' functions, and the connection to the program's database. Settings come from App.config.
''' </summary>
Public Class CLE__APP
    Public Ditta As String
    Public User As String
    Public ServerDir As String
    Public NetDir As String
    Public ChildImageDir As String
    Public HelpDir As String
    Public PrintDir As String
    Public ErrorLogFile As String
    Public InfoError As String = ""
    ''' <summary>
    ''' Thousands separator with three decimals for quantities and two for amounts; the separator
    ''' characters follow the current culture.
    ''' </summary>
    Public FormatQta As String = "#,##0.000"
    Public FormatImporti As String = "#,##0.00"
    Public NDecPrzUn As Integer
    Public NDecPrzUnVal As Integer
    Public ConnectionString As String

    Public Sub New()
        Dim s As Specialized.NameValueCollection = ConfigurationManager.AppSettings
        Dim strBase As String = AppDomain.CurrentDomain.BaseDirectory
        ' Unlike the other keys, no default is given, so ApriConnessione and every query in
        ' CLE__BASN depend on this key being present.
        ConnectionString = s("ConnectionString")
        Ditta = If(s("Ditta"), "")
        ' A missing or empty Operatore falls back to the Windows user name; User is the operator
        ' key that CLE__MENU's settings are read and saved under.
        User = If(String.IsNullOrEmpty(s("Operatore")), Environment.UserName, s("Operatore"))
        ServerDir = strBase
        NetDir = strBase
        ' Path.Combine puts a relative name under the base folder, while an absolute path in the
        ' config replaces the base entirely.
        ChildImageDir = IO.Path.Combine(strBase, If(s("ChildImageDir"), "Images"))
        HelpDir = IO.Path.Combine(strBase, If(s("HelpDir"), "Help"))
        PrintDir = IO.Path.Combine(strBase, If(s("PrintDir"), "Print"))
        ErrorLogFile = IO.Path.Combine(strBase, If(s("ErrorLogFile"), "errors.log"))
        ' Val reads only the leading number, so "3x" gives 3 and text gives 0; CInt then rounds
        ' half to even, so "2.5" gives 2.
        NDecPrzUn = CInt(Val(If(s("NDecPrzUn"), "2")))
        NDecPrzUnVal = CInt(Val(If(s("NDecPrzUnVal"), "4")))
    End Sub

    ''' <summary>
    ''' Each call opens a new connection that the caller owns and must dispose, as the Using blocks
    ''' in CLE__BASN do.
    ''' </summary>
    Public Function ApriConnessione() As NpgsqlConnection
        Dim conn As New NpgsqlConnection(ConnectionString)
        conn.Open()
        Return conn
    End Function

    ''' <summary>The text in the operator's language: no other language is configured, so as given.</summary>
    Public Function Tr(ByVal oForm As Object, ByVal lCode As Long, ByVal strText As String) As String
        Return strText
    End Function

    Public Overridable Sub MsgBoxErr(ByVal strMessage As String)
        MessageBox.Show(strMessage, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    Public Overridable Sub MsgBoxInfo(ByVal strMessage As String)
        MessageBox.Show(strMessage, "Informazione", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>Yes, No or Cancel, Yes by default.</summary>
    Public Overridable Function MsgBoxInfoYesNo_DefYes(ByVal strMessage As String) As DialogResult
        ' Enter picks Yes because Button1 is the default; closing the box returns Cancel.
        Return MessageBox.Show(strMessage, "Domanda", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
    End Function

    Public Overridable Function InputBoxNew(ByVal strPrompt As String, Optional ByVal strDefault As String = "") As String
        ' The title is empty, and a cancelled box returns an empty string, the same as an empty
        ' answer.
        Return InputBox(strPrompt, "", strDefault)
    End Function

    ''' <summary>The zoom's list: the row the operator picks, or Nothing.</summary>
    Public Overridable Function ZoomScegli(ByVal strTitolo As String, ByVal dtt As DataTable) As DataRow
        Using frm As New Form, grid As New DataGridView
            frm.Text = strTitolo
            frm.Size = New Size(520, 360)
            frm.StartPosition = FormStartPosition.CenterScreen
            grid.Dock = DockStyle.Fill
            grid.ReadOnly = True
            grid.AllowUserToAddRows = False
            grid.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            grid.DataSource = dtt
            ' The handlers below set this captured variable, so Escape or closing the window
            ' leaves it Nothing.
            Dim scelta As DataRow = Nothing
            AddHandler grid.CellDoubleClick, Sub(s, e)
                                                  ' RowIndex is -1 on the header row, so
                                                  ' double-clicking a column header picks nothing.
                                                  If e.RowIndex >= 0 Then scelta = dtt.Rows(e.RowIndex) : frm.Close()
                                              End Sub
            AddHandler grid.KeyDown, Sub(s, e)
                                         If e.KeyCode = Keys.Enter AndAlso grid.CurrentRow IsNot Nothing Then scelta = dtt.Rows(grid.CurrentRow.Index) : frm.Close()
                                         If e.KeyCode = Keys.Escape Then frm.Close()
                                     End Sub
            frm.Controls.Add(grid)
            ' ShowDialog blocks until a handler or the operator closes the form; the Using then
            ' disposes the form and grid.
            frm.ShowDialog()
            Return scelta
        End Using
    End Function
End Class
