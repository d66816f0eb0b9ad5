' Stand-in of PRD1LibC's domain tables (the host's database access, not to be had): code and
' description of each domain table, read from the sample data (DadosExemplo.xml).
Imports Stubs

Namespace PRD1LibC

    Public Class GDDtrataBD

        Public Function DescrDominio(ByVal sTabela As String, ByVal oCodigo As Object) As String
            Return DadosExemplo.Atual.Descricao(sTabela, oCodigo)
        End Function

        ''' <summary>Fills the combo with "description|code" items, after a blank one when asked.</summary>
        Public Sub MontaComboDominio(ByVal oCombo As PRD1LibNET.prCombo, ByVal sTabela As String,
                                     Optional ByVal bLinhaBranco As Boolean = True, Optional ByVal bOrdenaDescricao As Boolean = False)
            Dim oItens As IEnumerable(Of Dominio) = DadosExemplo.Atual.Tabela(sTabela)
            If bOrdenaDescricao Then oItens = oItens.OrderBy(Function(oItem) oItem.Descricao)
            oCombo.Items.Clear()
            If bLinhaBranco Then oCombo.Items.Add("")
            For Each oItem As Dominio In oItens
                oCombo.Items.Add(oItem.Descricao & oCombo.ColDelim & oItem.Codigo)
            Next
        End Sub

    End Class

End Namespace
