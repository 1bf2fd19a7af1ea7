' Stand-in for the report print engine (Crystal Reports' print engine is served by no registry here):
' it takes the report name, the selection formula, the destination and the rows the formula selects
' (the program reads them), and writes a plain listing of them: destination 0 in a preview window,
' destination 1 in a text file in the print folder. There is no layout: one line per row.
Namespace Crpe

    Public Class PrintEngine

        ''' <summary>The listing: title, report, formula, then the columns and one line per row.</summary>
        Public Shared Function Listing(ByVal strReport As String, ByVal strTitolo As String, ByVal strFormula As String, ByVal dttRighe As DataTable) As String
            Dim sb As New System.Text.StringBuilder
            sb.AppendLine(strTitolo)
            sb.AppendLine("Report: " & strReport)
            sb.AppendLine("Selezione: " & strFormula)
            sb.AppendLine()
            Dim larg As New List(Of Integer)
            For Each c As DataColumn In dttRighe.Columns
                Dim n As Integer = c.ColumnName.Length
                For Each r As DataRow In dttRighe.Rows
                    n = Math.Max(n, Testo(r(c)).Length)
                Next
                larg.Add(n)
            Next
            sb.AppendLine(String.Join(" ", dttRighe.Columns.Cast(Of DataColumn).Select(Function(c, i) c.ColumnName.PadRight(larg(i)))).TrimEnd())
            sb.AppendLine(String.Join(" ", larg.Select(Function(n) New String("-"c, n))))
            For Each r As DataRow In dttRighe.Rows
                sb.AppendLine(String.Join(" ", dttRighe.Columns.Cast(Of DataColumn).Select(Function(c, i) Testo(r(c)).PadRight(larg(i)))).TrimEnd())
            Next
            sb.AppendLine()
            sb.AppendLine("Righe: " & dttRighe.Rows.Count)
            Return sb.ToString()
        End Function

        Private Shared Function Testo(ByVal o As Object) As String
            If o Is Nothing OrElse IsDBNull(o) Then Return ""
            If TypeOf o Is Date Then Return CDate(o).ToString("dd/MM/yyyy")
            Return o.ToString().Trim()
        End Function

        ''' <summary>
        ''' Prints the listing: destination 0 shows it in a preview window (not modal; the window is
        ''' returned in frmAnteprima), 1 writes it to a file in strPrintDir (its path is returned).
        ''' </summary>
        Public Shared Function Stampa(ByVal strReport As String, ByVal strTitolo As String, ByVal strFormula As String, ByVal nDestin As Integer, ByVal dttRighe As DataTable, ByVal strPrintDir As String, ByVal oOwner As Form, ByRef frmAnteprima As Form) As String
            Dim strTesto As String = Listing(strReport, strTitolo, strFormula, dttRighe)
            If nDestin = 0 Then
                Dim frm As New Form With {.Name = "CrpeAnteprima", .Text = "Anteprima - " & strTitolo, .Size = New Size(720, 480), .StartPosition = FormStartPosition.CenterScreen}
                Dim txt As New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .WordWrap = False, .Dock = DockStyle.Fill, .Font = New Font(FontFamily.GenericMonospace, 9), .Text = strTesto.Replace(vbLf, vbCrLf).Replace(vbCr & vbCrLf, vbCrLf)}
                frm.Controls.Add(txt)
                frm.Show(oOwner)
                txt.Select(0, 0)
                frmAnteprima = frm
                Return ""
            End If
            IO.Directory.CreateDirectory(strPrintDir)
            Dim strBase As String = IO.Path.GetFileNameWithoutExtension(strReport) & "_" & Now.ToString("yyyyMMdd_HHmmss")
            Dim strFile As String = IO.Path.Combine(strPrintDir, strBase & ".txt")
            Dim n As Integer = 1
            While IO.File.Exists(strFile)
                n += 1
                strFile = IO.Path.Combine(strPrintDir, strBase & "_" & n & ".txt")
            End While
            IO.File.WriteAllText(strFile, strTesto)
            Return strFile
        End Function

    End Class

End Namespace
