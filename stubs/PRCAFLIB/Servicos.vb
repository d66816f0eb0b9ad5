' Stand-ins of PRCAFLIB's clients of the remote services (FiscalizacaoWS, CafProcessoAdministrativoWS,
' HistoricoFiscalizacaoWS) and their data types, with the members the module reads. The services
' can't be had: these answer from the sample data (DadosExemplo.xml), filtering and paging for real,
' and refuse a client that CCafGen.gSubSetaDadosSessao has not given the logged-on session, or one
' already closed.
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports Stubs

Namespace PRCAFLIB

    ''' <summary>What the three service clients share: the session and the paging of a result.</summary>
    Public MustInherit Class ClienteServico
        Public Property Sessao As PRD1LibNET.CMTM
        ''' <summary>
        ''' Unlike a WCF client, whose State is read-only, this stub lets any code set it. Here it
        ''' only starts as Created and becomes Closed through Close or Abort. It never becomes
        ''' Opened or Faulted, while a WCF client moves to Opened on its first call and to Faulted
        ''' when its channel fails.
        ''' </summary>
        Public Property State As CommunicationState = CommunicationState.Created

        ''' <summary>
        ''' This stub ignores the binding and the endpoint address, so no channel is built and
        ''' nothing is sent. A WCF client uses them to reach the service, so CCafGen.GetBind and
        ''' GetEndpointAddress have no effect on the results here.
        ''' </summary>
        Protected Sub New(ByVal oBinding As Binding, ByVal oEndereco As EndpointAddress)
        End Sub

        ''' <summary>Releases the client: it makes no further call.</summary>
        Public Sub Close()
            ' A WCF client goes through Closing to Closed and can throw while closing, or when it
            ' is already faulted. Here Close only marks the client as closed, so it never throws,
            ' even when called twice.
            State = CommunicationState.Closed
        End Sub

        Public Sub Abort()
            State = CommunicationState.Closed
        End Sub

        Protected Sub VerificaSessao()
            If State = CommunicationState.Closed Then Throw New ObjectDisposedException(Me.GetType().Name, "O cliente do serviço já foi fechado.")
            If Sessao Is Nothing Then Throw New FaultException("Sessão não informada: o serviço recusa a chamada.")
        End Sub

        ''' <summary>Skips primeiro and keeps at most quantidade (0: all); an empty result is Nothing, as SOAP gives it.</summary>
        Protected Shared Function Pagina(Of T)(ByVal oLista As IEnumerable(Of T), ByVal oPropriedades As FiscalizacaoWS.propriedadesLista) As T()
            Dim oPagina As IEnumerable(Of T) = oLista.Skip(oPropriedades.primeiro)
            If oPropriedades.quantidade > 0 Then oPagina = oPagina.Take(oPropriedades.quantidade)
            Dim aResultado() As T = oPagina.ToArray()
            Return If(aResultado.Length = 0, Nothing, aResultado)
        End Function

        ''' <summary>True when the filter names no credenciado, or names this one.</summary>
        Protected Shared Function MesmoCredenciado(ByVal oFiltro As Object, ByVal oRegistro As Object) As Boolean
            If oFiltro.codClienteKgid200 <> 0 Then Return oRegistro.codClienteKgid200 = oFiltro.codClienteKgid200
            If String.IsNullOrEmpty(oFiltro.docIdentKgid205) Then Return True
            Return oRegistro.docIdentKgid205 = oFiltro.docIdentKgid205 AndAlso oRegistro.ufDocIdentKgid205 = oFiltro.ufDocIdentKgid205
        End Function

        ''' <summary>True when the record is of the type of credenciado that the filter sets.</summary>
        Protected Shared Function MesmoTipo(ByVal oFiltro As Object, ByVal oRegistro As Object) As Boolean
            Return (Not oFiltro.tpProfisKgid206Specified OrElse oRegistro.tpProfisKgid206 = oFiltro.tpProfisKgid206) AndAlso
                   (Not oFiltro.tpCredenKgid213Specified OrElse oRegistro.tpCredenKgid213 = oFiltro.tpCredenKgid213)
        End Function

        ''' <summary>The municipality of the credenciado that a record names; 0 when it names none known.</summary>
        Protected Shared Function MunicipioDe(ByVal oEstabelecimento As FiscalizacaoWS.credenciadoED, ByVal oProfissional As FiscalizacaoWS.credenciadoProfissionalED) As Integer
            Return If(oEstabelecimento IsNot Nothing, oEstabelecimento.k200CodMunic, If(oProfissional?.k205CodMunic, 0))
        End Function
    End Class

End Namespace

Namespace PRCAFLIB.FiscalizacaoWS

    Public Class propriedadesLista
        Public Property primeiro As Integer
        Public Property quantidade As Integer
    End Class

    Public Class municipioED
        <XmlAttribute> Public Property k32CodMunic As Integer
        <XmlAttribute> Public Property k32NomeMunic As String
        <XmlAttribute> Public Property k32Uf As String
        <XmlAttribute> Public Property nomeMunicipioSede As String
        <XmlAttribute> Public Property codigoRegiao As Integer
    End Class

    Public Class credenciadoED
        <XmlAttribute> Public Property k200CodCliente As Long
        <XmlAttribute> Public Property k200NomeAbrev As String
        <XmlAttribute> Public Property k200RzSocial As String
        <XmlAttribute> Public Property k200CodMunic As Integer
        <XmlAttribute> Public Property tpCredenKgid213 As Integer
        <XmlIgnore> Public Property municipioED As municipioED
    End Class

    Public Class credenciadoProfissionalED
        <XmlAttribute> Public Property k205Nome As String
        <XmlAttribute> Public Property k205DocIdent As String
        <XmlAttribute> Public Property k205UfDocIdent As String
        <XmlAttribute> Public Property k205CodMunic As Integer
        <XmlIgnore> Public Property municipioED As municipioED
    End Class

    Public Class expedienteED
        <XmlAttribute> Public Property codGddTipoExpediente As Integer
    End Class

    Public Class distribuicaoExpedienteED
        <XmlAttribute> Public Property nroIntEquipe As Long
        <XmlAttribute> Public Property nroIntFiscal As Long
        Public Property expedienteAux As expedienteED
    End Class

    ''' <summary>A criterion evaluated in an inspection: its evaluation and the destination given to it.</summary>
    Public Class criterioFiscalizadoED
        <XmlAttribute> Public Property descricao As String
        <XmlAttribute> Public Property avaliacao As String
        <XmlAttribute> Public Property destino As String
        <XmlAttribute> Public Property observacao As String
    End Class

    Public Class grupoFiscalizadoED
        <XmlAttribute> Public Property descricao As String
        <XmlElement("criterio")> Public Property criterios As criterioFiscalizadoED()
    End Class

    Public Class fiscalizacaoED
        <XmlAttribute> Public Property codAnoSeq As String
        <XmlAttribute> Public Property nroIntFiscalizacao As Long
        <XmlIgnore> Public Property nroIntFiscalizacaoSpecified As Boolean
        <XmlAttribute> Public Property dthAbertura As Date
        <XmlAttribute> Public Property dthEncerramento As Date
        <XmlAttribute> Public Property dthCargaOffline As Date
        <XmlAttribute> Public Property dthCargaOnline As Date
        <XmlAttribute> Public Property codGddSituacaoFiscaliz As Integer
        <XmlAttribute> Public Property codGddTipoFiscalizacao As Integer
        <XmlAttribute> Public Property nroIntEquipe As Long
        <XmlAttribute> Public Property codClienteKgid200 As Long
        <XmlAttribute> Public Property docIdentKgid205 As String
        <XmlAttribute> Public Property ufDocIdentKgid205 As String
        <XmlIgnore> Public Property tpProfisKgid206 As Integer
        <XmlIgnore> Public Property tpProfisKgid206Specified As Boolean
        <XmlIgnore> Public Property tpCredenKgid213 As Integer
        <XmlIgnore> Public Property tpCredenKgid213Specified As Boolean
        <XmlIgnore> Public Property codMunicipioPesquisa As Integer
        <XmlIgnore> Public Property codMunicipioPesquisaSpecified As Boolean
        <XmlIgnore> Public Property credenciadoED As credenciadoED
        <XmlIgnore> Public Property credenciadoProfissionalED As credenciadoProfissionalED
        Public Property distribuicaoExpedienteEDOrigemFiscalizacao As distribuicaoExpedienteED
        <XmlElement("grupo")> Public Property gruposFiscalizados As grupoFiscalizadoED()
    End Class

    Public Class FiscalizacaoRNImplClient
        Inherits ClienteServico

        Public Sub New(ByVal oBinding As Binding, ByVal oEndereco As EndpointAddress)
            MyBase.New(oBinding, oEndereco)
        End Sub

        ''' <summary>The inspections that match every filter the request sets, one page of them.</summary>
        Public Function pesquisaFiscalizacao(ByVal oFiltro As fiscalizacaoED, ByVal oPropriedades As propriedadesLista) As fiscalizacaoED()
            VerificaSessao()
            Return Pagina(DadosExemplo.Atual.Fiscalizacoes.Where(
                Function(oFisc) MesmoTipo(oFiltro, oFisc) AndAlso MesmoCredenciado(oFiltro, oFisc) AndAlso
                    (Not oFiltro.codMunicipioPesquisaSpecified OrElse
                     MunicipioDe(oFisc.credenciadoED, oFisc.credenciadoProfissionalED) = oFiltro.codMunicipioPesquisa)), oPropriedades)
        End Function

        Public Function consulta(ByVal oFiltro As fiscalizacaoED) As fiscalizacaoED
            VerificaSessao()
            Return DadosExemplo.Atual.Fiscalizacoes.FirstOrDefault(Function(oFisc) oFisc.nroIntFiscalizacao = oFiltro.nroIntFiscalizacao)
        End Function
    End Class

End Namespace

Namespace PRCAFLIB.CafProcessoAdministrativoWS

    Public Class propriedadesLista
        Inherits FiscalizacaoWS.propriedadesLista
    End Class

    ''' <summary>A party of a process; the filter of a search too (credenciadoEDPesquisa).</summary>
    Public Class credenciadoCafED
        <XmlAttribute> Public Property codClienteKgid200 As Long
        <XmlAttribute> Public Property docIdentKgid205 As String
        <XmlAttribute> Public Property ufDocIdentKgid205 As String
        <XmlIgnore> Public Property tpProfisKgid206 As Integer
        <XmlIgnore> Public Property tpProfisKgid206Specified As Boolean
        <XmlIgnore> Public Property tpCredenKgid213 As Integer
        <XmlIgnore> Public Property tpCredenKgid213Specified As Boolean
        <XmlIgnore> Public Property credenciadoGidED As FiscalizacaoWS.credenciadoED
        <XmlIgnore> Public Property credenciadoProfissionalED As FiscalizacaoWS.credenciadoProfissionalED
    End Class

    Public Class processoAdministrativoED
        <XmlAttribute> Public Property anoNroProcManual As Integer
        <XmlAttribute> Public Property seqCodProcManual As Integer
        <XmlAttribute> Public Property codGddSituacProcAdm As Integer
        <XmlIgnore> Public Property codGddSituacProcAdmSpecified As Boolean
        <XmlAttribute> Public Property anoPortaria As Integer
        <XmlAttribute> Public Property nroPortaria As Integer
        <XmlAttribute> Public Property dthAbertura As Date
        <XmlAttribute> Public Property dthEncerramento As Date
        <XmlElement("parte")> Public Property credenciadoCafLista As credenciadoCafED()
        <XmlIgnore> Public Property credenciadoEDPesquisa As credenciadoCafED
        <XmlIgnore> Public Property codigoMunicipio As Integer
        <XmlIgnore> Public Property codigoMunicipioSpecified As Boolean
    End Class

    Public Class CafProcessoAdministrativoRNImplClient
        Inherits ClienteServico

        Public Sub New(ByVal oBinding As Binding, ByVal oEndereco As EndpointAddress)
            MyBase.New(oBinding, oEndereco)
        End Sub

        ''' <summary>
        ''' The processes that match every filter the request sets: a party of that type, that
        ''' party, a party in that municipality, that situation; one page of them.
        ''' </summary>
        Public Function pesquisaProcessoAdministrativo(ByVal oFiltro As processoAdministrativoED, ByVal oPropriedades As propriedadesLista) As processoAdministrativoED()
            VerificaSessao()
            Dim oParte As credenciadoCafED = If(oFiltro.credenciadoEDPesquisa, New credenciadoCafED)
            Return Pagina(DadosExemplo.Atual.Processos.Where(
                Function(oProc) oProc.credenciadoCafLista.Any(Function(oCreden) MesmoTipo(oParte, oCreden)) AndAlso
                    oProc.credenciadoCafLista.Any(Function(oCreden) MesmoCredenciado(oParte, oCreden)) AndAlso
                    (Not oFiltro.codigoMunicipioSpecified OrElse oProc.credenciadoCafLista.Any(
                        Function(oCreden) MunicipioDe(oCreden.credenciadoGidED, oCreden.credenciadoProfissionalED) = oFiltro.codigoMunicipio)) AndAlso
                    (Not oFiltro.codGddSituacProcAdmSpecified OrElse oProc.codGddSituacProcAdm = oFiltro.codGddSituacProcAdm)), oPropriedades)
        End Function
    End Class

End Namespace

Namespace PRCAFLIB.HistoricoFiscalizacaoWS

    Public Class propriedadesLista
        Inherits FiscalizacaoWS.propriedadesLista
    End Class

    ''' <summary>An entry of a credenciado's history; the filter of a search too.</summary>
    Public Class consultaHistoricoFiscED
        <XmlAttribute> Public Property tipo As String
        <XmlAttribute> Public Property codigo As String
        <XmlAttribute> Public Property situacao As String
        <XmlAttribute> Public Property dataAbertura As String
        <XmlAttribute> Public Property dataEncerramento As String
        <XmlAttribute> Public Property pendencia As String
        <XmlAttribute> Public Property apontamento As String
        <XmlAttribute> Public Property infracao As String
        <XmlAttribute> Public Property fiscalizacaoOrigem As String
        <XmlAttribute> Public Property nroInt As Long
        <XmlAttribute> Public Property codClienteKgid200 As Long
        <XmlAttribute> Public Property docIdentKgid205 As String
        <XmlAttribute> Public Property ufDocIdentKgid205 As String
        <XmlIgnore> Public Property credenciado As String
        <XmlIgnore> Public Property tpProfisKgid206 As Integer
        <XmlIgnore> Public Property tpProfisKgid206Specified As Boolean
        <XmlIgnore> Public Property tpCredenKgid213 As Integer
        <XmlIgnore> Public Property tpCredenKgid213Specified As Boolean
        <XmlIgnore> Public Property incluirFiscalizacao As Boolean
        <XmlIgnore> Public Property incluirFiscalizacaoSpecified As Boolean
        <XmlIgnore> Public Property incluirExpediente As Boolean
        <XmlIgnore> Public Property incluirExpedienteSpecified As Boolean
        <XmlIgnore> Public Property incluirProcessoAdm As Boolean
        <XmlIgnore> Public Property incluirProcessoAdmSpecified As Boolean
        <XmlIgnore> Public Property incluirJuizoAdm As Boolean
        <XmlIgnore> Public Property incluirJuizoAdmSpecified As Boolean
        <XmlIgnore> Public Property incluirAviso As Boolean
        <XmlIgnore> Public Property incluirAvisoSpecified As Boolean
        <XmlIgnore> Public Property ignorarCancelados As Boolean
        <XmlIgnore> Public Property ignorarCanceladosSpecified As Boolean
    End Class

    ''' <summary>A recurring criterion of a credenciado, with its inspections; the filter of a search too.</summary>
    Public Class historicoReincidenteED
        Public Property codClienteKgid200 As Long
        Public Property docIdentKgid205 As String
        Public Property ufDocIdentKgid205 As String
        Public Property criterio As String
        Public Property listaReincidencias As fiscHistoricoReincED()
    End Class

    Public Class fiscHistoricoReincED
        Public Property fiscalizacao As String
        Public Property dataAbertura As String
        Public Property tipo As String
        Public Property destino As String
        Public Property avaliacao As String
        Public Property descricao As String
    End Class

    Public Class HistoricoFiscalizacaoRNImplClient
        Inherits ClienteServico

        ''' <summary>The evaluation of a criterion that was not complied with.</summary>
        Public Const NAO_CONFORME As String = "Não Conforme"

        Public Sub New(ByVal oBinding As Binding, ByVal oEndereco As EndpointAddress)
            MyBase.New(oBinding, oEndereco)
        End Sub

        ''' <summary>
        ''' The entries of the kinds whose flag the request sets, of that type of credenciado and
        ''' that credenciado, without the cancelled ones when asked.
        ''' </summary>
        Public Function listaHistoricoCredenciado(ByVal oFiltro As consultaHistoricoFiscED, ByVal oPropriedades As propriedadesLista) As consultaHistoricoFiscED()
            VerificaSessao()
            Dim oTipos As New Dictionary(Of String, Boolean) From {
                {"Fiscalização", oFiltro.incluirFiscalizacao}, {"Expediente", oFiltro.incluirExpediente},
                {"Processo", oFiltro.incluirProcessoAdm}, {"Juízo", oFiltro.incluirJuizoAdm}, {"Aviso", oFiltro.incluirAviso}}
            Return Pagina(DadosExemplo.Atual.Historico.Where(
                Function(oHist) oTipos.Any(Function(oTipo) oTipo.Value AndAlso oHist.tipo.StartsWith(oTipo.Key)) AndAlso
                    MesmoTipo(oFiltro, oHist) AndAlso MesmoCredenciado(oFiltro, oHist) AndAlso
                    Not (oFiltro.ignorarCancelados AndAlso oHist.situacao.StartsWith("Cancelad"))), oPropriedades)
        End Function

        ''' <summary>
        ''' Each criterion that the credenciado's inspections evaluated as not compliant in two or
        ''' more of them, with those inspections.
        ''' </summary>
        Public Function listaHistoricoReincidenteCredenciado(ByVal oFiltro As historicoReincidenteED, ByVal oPropriedades As propriedadesLista) As historicoReincidenteED()
            VerificaSessao()
            If oFiltro.codClienteKgid200 = 0 AndAlso String.IsNullOrEmpty(oFiltro.docIdentKgid205) Then Return Nothing
            Dim oReincidentes = From oFisc In DadosExemplo.Atual.Fiscalizacoes
                                Where MesmoCredenciado(oFiltro, oFisc)
                                From oGrupo In If(oFisc.gruposFiscalizados, New FiscalizacaoWS.grupoFiscalizadoED() {})
                                From oCriterio In If(oGrupo.criterios, New FiscalizacaoWS.criterioFiscalizadoED() {})
                                Where oCriterio.avaliacao = NAO_CONFORME
                                Group New fiscHistoricoReincED With {
                                    .fiscalizacao = oFisc.codAnoSeq, .dataAbertura = oFisc.dthAbertura.ToString("dd/MM/yyyy"),
                                    .tipo = DadosExemplo.Atual.Descricao("TIPO_FISCALIZACAO", oFisc.codGddTipoFiscalizacao),
                                    .destino = oCriterio.destino, .avaliacao = oCriterio.avaliacao, .descricao = oCriterio.observacao}
                                By sCriterio = oGrupo.descricao & " - " & oCriterio.descricao Into oFiscs = Group
                                Where oFiscs.Count() >= 2
                                Select New historicoReincidenteED With {.codClienteKgid200 = oFiltro.codClienteKgid200,
                                    .docIdentKgid205 = oFiltro.docIdentKgid205, .ufDocIdentKgid205 = oFiltro.ufDocIdentKgid205,
                                    .criterio = sCriterio, .listaReincidencias = oFiscs.ToArray()}
            Return Pagina(oReincidentes, oPropriedades)
        End Function
    End Class

End Namespace
