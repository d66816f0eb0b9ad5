' Stand-in of PRD1LibRpt's report window (the host shell's library, not to be had): it shows
' plainly what the report was given, its name, its formula values and its rows.
Imports CrystalDecisions.CrystalReports.Engine

Namespace PRD1LibRpt

    Public Class frmShowRelatorio
        Inherits Form

        Public Sub New(ByVal oRelatorio As ReportDocument)
            Text = "Relatório " & oRelatorio.FileName
            Size = New Size(800, 500)
            Dim txtFormulas As New TextBox With {.Name = "txtFormulas", .Multiline = True, .ReadOnly = True, .Dock = DockStyle.Top, .Height = 90,
                .Text = "Relatório: " & oRelatorio.FileName & vbCrLf &
                    String.Join(vbCrLf, oRelatorio.FormulaFields.Select(Function(oFormula) oFormula.Key & ": " & oFormula.Value))}
            Dim grdDados As New DataGridView With {.Name = "grdDados", .Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
                .RowHeadersVisible = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells, .DataSource = oRelatorio.Tables.Values.FirstOrDefault()}
            Controls.Add(grdDados)
            Controls.Add(txtFormulas)
        End Sub

    End Class

End Namespace
