Imports Npgsql

''' <summary>
''' Base of the business entities: Init, the RemoteEvent through which an entity tells its form what
''' to show, and the data helper (parameterised SQL against the program's database).
''' </summary>
Public Class CLE__BASN
    Public oApp As CLE__APP
    Public oScript As Object
    Public oCleComm As CLE__BASN
    Public bRemoting As Boolean

    Public Event RemoteEvent As NTSEventHandler

    Public Overridable Function Init(ByRef App As CLE__APP, ByRef Script As Object, ByRef CleComm As Object, ByVal strTabella As String, ByVal bRemot As Boolean, ByVal strRemoteServer As String, ByVal strRemotePort As String) As Boolean
        oApp = App
        oScript = Script
        oCleComm = TryCast(CleComm, CLE__BASN)
        bRemoting = bRemot
        Return True
    End Function

    ''' <summary>Raises e to the form and returns the answer it set.</summary>
    Public Function ThrowRemoteEvent(ByVal e As NTSEventArgs) As String
        RaiseEvent RemoteEvent(Me, e)
        Return e.RetValue
    End Function

    Private Function Comando(ByVal conn As NpgsqlConnection, ByVal strSQL As String, ByVal aParam() As Object) As NpgsqlCommand
        Dim cmd As New NpgsqlCommand(strSQL, conn)
        For i As Integer = 0 To aParam.Length - 1
            cmd.Parameters.AddWithValue("p" & i, If(aParam(i) Is Nothing, DBNull.Value, aParam(i)))
        Next
        Return cmd
    End Function

    ''' <summary>Rows of a query; the values go in as @p0, @p1, ...</summary>
    Public Function ApriTabella(ByVal strSQL As String, ByVal ParamArray aParam() As Object) As DataTable
        Dim dtt As New DataTable
        Using conn As NpgsqlConnection = oApp.ApriConnessione(), cmd As NpgsqlCommand = Comando(conn, strSQL, aParam)
            Using da As New NpgsqlDataAdapter(cmd)
                da.Fill(dtt)
            End Using
        End Using
        Return dtt
    End Function

    Public Function Esegui(ByVal strSQL As String, ByVal ParamArray aParam() As Object) As Integer
        Using conn As NpgsqlConnection = oApp.ApriConnessione(), cmd As NpgsqlCommand = Comando(conn, strSQL, aParam)
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    Public Function LeggiValore(ByVal strSQL As String, ByVal ParamArray aParam() As Object) As Object
        Using conn As NpgsqlConnection = oApp.ApriConnessione(), cmd As NpgsqlCommand = Comando(conn, strSQL, aParam)
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' Writes the changed rows of dtt to strTabella: inserts, updates and deletes by the key columns
    ''' (as they were loaded). Columns named xx_... are the entity's own and are not stored.
    ''' </summary>
    Public Sub SalvaTabella(ByVal dtt As DataTable, ByVal strTabella As String, ByVal ParamArray aChiavi() As String)
        Dim cols As List(Of String) = (From c As DataColumn In dtt.Columns Where Not c.ColumnName.ToLower.StartsWith("xx_") Select c.ColumnName).ToList()
        For Each dr As DataRow In dtt.Rows
            Dim vals As New List(Of Object)
            Select Case dr.RowState
                Case DataRowState.Added
                    For Each c As String In cols : vals.Add(dr(c)) : Next
                    Esegui("INSERT INTO " & strTabella & " (" & String.Join(", ", cols) & ") VALUES (" & String.Join(", ", cols.Select(Function(c, i) "@p" & i)) & ")", vals.ToArray())
                Case DataRowState.Modified
                    For Each c As String In cols : vals.Add(dr(c)) : Next
                    Dim strSet As String = String.Join(", ", cols.Select(Function(c, i) c & " = @p" & i))
                    For Each k As String In aChiavi : vals.Add(dr(k, DataRowVersion.Original)) : Next
                    Esegui("UPDATE " & strTabella & " SET " & strSet & " WHERE " & String.Join(" AND ", aChiavi.Select(Function(k, i) k & " = @p" & (cols.Count + i))), vals.ToArray())
                Case DataRowState.Deleted
                    For Each k As String In aChiavi : vals.Add(dr(k, DataRowVersion.Original)) : Next
                    Esegui("DELETE FROM " & strTabella & " WHERE " & String.Join(" AND ", aChiavi.Select(Function(k, i) k & " = @p" & i)), vals.ToArray())
            End Select
        Next
    End Sub
End Class
