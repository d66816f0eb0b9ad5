' Plain stand-in of the Crystal Reports engine (CrystalDecisions.CrystalReports.Engine), which is
' not rebuilt: a report document only keeps its name, its formula values and its tables' rows.
Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Public Property FileName As String
        Public ReadOnly Property FormulaFields As New Dictionary(Of String, String)
        Public ReadOnly Property Tables As New Dictionary(Of String, IEnumerable)

        Public Sub Load(ByVal sArquivo As String)
            FileName = sArquivo
        End Sub
    End Class

End Namespace
