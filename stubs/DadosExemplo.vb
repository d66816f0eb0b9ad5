' Stand-in of the databases behind the outside libraries and services: the sample data that every
' stand-in under stubs/ reads, loaded once from DadosExemplo.xml beside the assemblies. Loading
' links each record to the credenciados and municipalities it names by their keys.
Imports PRCAFLIB
Imports PRD1LibNET

Namespace Stubs

    <XmlRoot("DadosExemplo")>
    Public Class DadosExemplo
        Public Property Operadores As New List(Of Operador)
        Public Property Dominios As New List(Of Dominio)
        Public Property Municipios As New List(Of FiscalizacaoWS.municipioED)
        Public Property Estabelecimentos As New List(Of FiscalizacaoWS.credenciadoED)
        Public Property Profissionais As New List(Of FiscalizacaoWS.credenciadoProfissionalED)
        Public Property Fiscalizacoes As New List(Of FiscalizacaoWS.fiscalizacaoED)
        Public Property Processos As New List(Of CafProcessoAdministrativoWS.processoAdministrativoED)
        Public Property Historico As New List(Of HistoricoFiscalizacaoWS.consultaHistoricoFiscED)

        ''' <summary>A professional's type of credenciado (Geral.TPCreden.eDespachante).</summary>
        Public Const TIPO_PROFISSIONAL As Integer = 14

        Private Shared moAtual As DadosExemplo

        Public Shared ReadOnly Property Atual As DadosExemplo
            Get
                If moAtual Is Nothing Then
                    Dim sArquivo As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DadosExemplo.xml")
                    Using oArquivo As IO.Stream = IO.File.OpenRead(sArquivo)
                        moAtual = CType(New XmlSerializer(GetType(DadosExemplo)).Deserialize(oArquivo), DadosExemplo)
                    End Using
                    moAtual.Liga()
                End If
                Return moAtual
            End Get
        End Property

        Public Function Tabela(ByVal sTabela As String) As IEnumerable(Of Dominio)
            Return Dominios.Where(Function(oItem) oItem.Tabela = sTabela)
        End Function

        Public Function Descricao(ByVal sTabela As String, ByVal oCodigo As Object) As String
            Return Tabela(sTabela).Where(Function(oItem) CStr(oItem.Codigo) = CStr(oCodigo)).Select(Function(oItem) oItem.Descricao).FirstOrDefault()
        End Function

        Public Function Municipio(ByVal iCodigo As Integer) As FiscalizacaoWS.municipioED
            Return Municipios.FirstOrDefault(Function(oMunic) oMunic.k32CodMunic = iCodigo)
        End Function

        Public Function Estabelecimento(ByVal lCodCliente As Long) As FiscalizacaoWS.credenciadoED
            Return Estabelecimentos.FirstOrDefault(Function(oCreden) oCreden.k200CodCliente = lCodCliente)
        End Function

        Public Function Profissional(ByVal sDocIdent As String, ByVal sUf As String) As FiscalizacaoWS.credenciadoProfissionalED
            Return Profissionais.FirstOrDefault(Function(oCreden) oCreden.k205DocIdent = sDocIdent AndAlso oCreden.k205UfDocIdent = sUf)
        End Function

        ''' <summary>Fills each record's credenciado, type and municipality from the keys it holds.</summary>
        Private Sub Liga()
            For Each oCreden As FiscalizacaoWS.credenciadoED In Estabelecimentos
                oCreden.municipioED = Municipio(oCreden.k200CodMunic)
            Next
            For Each oCreden As FiscalizacaoWS.credenciadoProfissionalED In Profissionais
                oCreden.municipioED = Municipio(oCreden.k205CodMunic)
            Next
            For Each oFisc As FiscalizacaoWS.fiscalizacaoED In Fiscalizacoes
                oFisc.credenciadoED = LigaCredenciado(oFisc)
                oFisc.credenciadoProfissionalED = Profissional(oFisc.docIdentKgid205, oFisc.ufDocIdentKgid205)
            Next
            For Each oParte As CafProcessoAdministrativoWS.credenciadoCafED In Processos.SelectMany(Function(oProc) oProc.credenciadoCafLista)
                oParte.credenciadoGidED = LigaCredenciado(oParte)
                oParte.credenciadoProfissionalED = Profissional(oParte.docIdentKgid205, oParte.ufDocIdentKgid205)
            Next
            For Each oHist As HistoricoFiscalizacaoWS.consultaHistoricoFiscED In Historico
                oHist.credenciado = NomeCredenciado(LigaCredenciado(oHist), Profissional(oHist.docIdentKgid205, oHist.ufDocIdentKgid205))
            Next
        End Sub

        ''' <summary>
        ''' Sets the type of credenciado of a record that names an establishment or a professional;
        ''' gives the establishment it names, Nothing for a professional.
        ''' </summary>
        Private Function LigaCredenciado(ByVal oRegistro As Object) As FiscalizacaoWS.credenciadoED
            Dim oEstabelecimento As FiscalizacaoWS.credenciadoED = Estabelecimento(oRegistro.codClienteKgid200)
            If oEstabelecimento IsNot Nothing Then
                oRegistro.tpCredenKgid213 = oEstabelecimento.tpCredenKgid213
            Else
                oRegistro.tpProfisKgid206 = TIPO_PROFISSIONAL
            End If
            Return oEstabelecimento
        End Function

        ''' <summary>How a credenciado is shown: "code - name" of an establishment, or a professional's name.</summary>
        Public Shared Function NomeCredenciado(ByVal oEstabelecimento As FiscalizacaoWS.credenciadoED, ByVal oProfissional As FiscalizacaoWS.credenciadoProfissionalED) As String
            Return If(oEstabelecimento IsNot Nothing, oEstabelecimento.k200CodCliente & " - " & oEstabelecimento.k200NomeAbrev, oProfissional?.k205Nome)
        End Function

    End Class

    ''' <summary>One row of a domain table: credenciado types, teams, inspectors, situations...</summary>
    Public Class Dominio
        <XmlAttribute> Public Property Tabela As String
        <XmlAttribute> Public Property Codigo As Integer
        <XmlAttribute> Public Property Descricao As String
    End Class

    ''' <summary>An operator that the example host can log on: the session and its grants.</summary>
    Public Class Operador
        Public Property MTM As CMTM
        Public Property SCA As CSCA
    End Class

End Namespace
