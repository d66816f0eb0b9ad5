' Screen for querying a credential holder's inspection history through the HistoricoFiscalizacao
' web service and opening details for a chosen record. Menu clicks on the history list are routed
' by item name to search, details or recidivism actions. The search builds a query from the
' credential-type combo, the holder stored in prCredenciado.Tag by the search-button handler, and
' the checkboxes, then fills the list. The details and recidivism buttons stay disabled until a
' search returns results. Each method that creates a web service client hands it to FechaCliente
' in a Finally block.
Imports PRD1LibNET

Partial Public Class frmConsultaHistoricoGeral

    ''' <summary>
    ''' Unknown item names fall through the Select and do nothing. BtnDetalhes and
    ''' BtnCriterioReincidente rethrow their exceptions, so errors from all three actions end up in
    ''' TrataErro here.
    ''' </summary>
    Private Sub prListaHistorico_MenuClick(ByRef texto As String) Handles prListaHistorico.MenuClick
        Try
            Select Case texto
                Case "btnLocalizar"
                    BtnLocalizar()
                Case "btnDetalhes"
                    BtnDetalhes()
                Case "btnCriterioReincidente"
                    BtnCriterioReincidente()

            End Select
        Catch ex As Exception
            Call CFunGen.TrataErro(ex)
        End Try
    End Sub

    Private Sub BtnLocalizar()
        ' Declared outside the Try and set to Nothing so the Finally block can pass it to
        ' FechaCliente even when construction fails.
        Dim client As PRCAFLIB.HistoricoFiscalizacaoWS.HistoricoFiscalizacaoRNImplClient = Nothing
        Try
            Dim hist As PRCAFLIB.HistoricoFiscalizacaoWS.consultaHistoricoFiscED()
            Dim propriedades As PRCAFLIB.HistoricoFiscalizacaoWS.propriedadesLista

            ' Cleared before the call so old rows do not remain when the query fails or finds
            ' nothing.
            prListaHistorico.LimpaLista()

            'intancia webservice consulta
            client = New PRCAFLIB.HistoricoFiscalizacaoWS.HistoricoFiscalizacaoRNImplClient(PRCAFLIB.CCafGen.GetBind, PRCAFLIB.CCafGen.GetEndpointAddress("HistoricoFiscalizacao"))
            ' Session data is applied to the client before any service call is made.
            PRCAFLIB.CCafGen.gSubSetaDadosSessao(client)

            Dim ed As New PRCAFLIB.HistoricoFiscalizacaoWS.consultaHistoricoFiscED
            propriedades = New PRCAFLIB.HistoricoFiscalizacaoWS.propriedadesLista

            'Tipo de credenciado
            If (prTipoCredenciado.cmbTipoCredenciado.SelectedItem IsNot Nothing) And (Not prTipoCredenciado.cmbTipoCredenciado.Text.Equals("")) Then
                Dim codTipoCred As Integer
                codTipoCred = prTipoCredenciado.cmbTipoCredenciado.SelectedItem.CodigoTpCredenciado
                If codTipoCred = Geral.TPCreden.eDespachante Then
                    ed.tpProfisKgid206 = codTipoCred
                    ed.tpProfisKgid206Specified = True
                Else
                    ed.tpCredenKgid213 = codTipoCred
                    ed.tpCredenKgid213Specified = True
                End If
            End If

            'credenciado
            If (prCredenciado.Tag IsNot Nothing) And (prCredenciado.Text <> String.Empty) Then
                If TypeOf prCredenciado.Tag Is PRCAFLIB.FiscalizacaoWS.credenciadoED Then
                    ed.codClienteKgid200 = DirectCast(prCredenciado.Tag, PRCAFLIB.FiscalizacaoWS.credenciadoED).k200CodCliente
                ElseIf TypeOf prCredenciado.Tag Is PRCAFLIB.FiscalizacaoWS.credenciadoProfissionalED Then
                    ed.docIdentKgid205 = DirectCast(prCredenciado.Tag, PRCAFLIB.FiscalizacaoWS.credenciadoProfissionalED).k205DocIdent
                    ed.ufDocIdentKgid205 = DirectCast(prCredenciado.Tag, PRCAFLIB.FiscalizacaoWS.credenciadoProfissionalED).k205UfDocIdent
                End If
            End If

            'tipo da fiscalizacao

            If chkFiscalizacao.Checked Then
                ed.incluirFiscalizacao = True
                ed.incluirFiscalizacaoSpecified = True
            End If

            If chkExpediente.Checked Then
                ed.incluirExpediente = True
                ed.incluirExpedienteSpecified = True
            End If

            If chkProcAdm.Checked Then
                ed.incluirProcessoAdm = True
                ed.incluirProcessoAdmSpecified = True
            End If

            If chkJuizoAdm.Checked Then
                ed.incluirJuizoAdm = True
                ed.incluirJuizoAdmSpecified = True
            End If

            If chkAviso.Checked Then
                ed.incluirAviso = True
                ed.incluirAvisoSpecified = True
            End If

            If chkIgnoraCancelados.Checked Then
                ed.ignorarCancelados = True
                ed.ignorarCanceladosSpecified = True
            End If

            ' An empty propriedadesLista is sent along with the filled criteria.
            hist = client.listaHistoricoCredenciado(ed, propriedades)

            If Not hist Is Nothing Then
                ' A Nothing result is treated as "no records". Otherwise the array fills the list.
                prListaHistorico.AddElemento(hist, True)
                ' These buttons act on the selected row, so they are enabled only once rows exist.
                prListaHistorico.ItemMenu("btnDetalhes").Enabled = True
                prListaHistorico.ItemMenu("btnCriterioReincidente").Enabled = True
            Else
                goGeral.FunGen.Aviso("Nenhum registro encontrado!", Nothing)
                prListaHistorico.ItemMenu("btnDetalhes").Enabled = False
                prListaHistorico.ItemMenu("btnCriterioReincidente").Enabled = False
            End If
        Catch ex As Exception
            Call CFunGen.TrataErro(ex)
        Finally
            ' Runs on both success and error, so the client is always handed back.
            FechaCliente(client)
        End Try
    End Sub

    ''' <summary>
    ''' The target is chosen by substring of the selected row's tipo, and the first match wins. For
    ''' example, a tipo containing both "Processo" and "Expediente" opens the expediente module. The
    ''' auto-modules are held as Object, so their methods are bound at run time.
    ''' </summary>
    Private Sub BtnDetalhes()
        Dim oFormHist As frmHistoricoCredenciado
        Try
            If prListaHistorico.ItemEDSelecionado IsNot Nothing Then
                With prListaHistorico.ItemEDSelecionado
                    ' A "Programada" row opens frmHistoricoCredenciado directly, using the row's
                    ' nroInt.
                    If .tipo.Contains("Programada") Then 'FrmHist

                        oFormHist = New frmHistoricoCredenciado(prListaHistorico.ItemEDSelecionado.nroInt, True)
                        goGeral.ShowForm(oFormHist, False)
                    ElseIf .tipo.Contains("Expediente") Then 'automodulo expediente 
                        Dim oPraCafExp As Object
                        oPraCafExp = goGeral.PegaAutoModulo("PRACAFEXP")
                        ' PegaAutoModulo returning Nothing means the module is not loaded, so the
                        ' user is warned instead.
                        If Not oPraCafExp Is Nothing Then
                            oPraCafExp.AbrirFormExpediente(prListaHistorico.ItemEDSelecionado.nroInt, "D")
                        Else
                            goGeral.FunGen.Aviso("Automódulo PRACAFEXP não carregado.", Nothing)
                        End If
                    ElseIf .tipo.Contains("Processo") Then 'PRACAFPROCADM

                        Dim oPraCafProcAdm As Object
                        oPraCafProcAdm = goGeral.PegaAutoModulo("PRACAFPROCADM")
                        If Not oPraCafProcAdm Is Nothing Then
                            oPraCafProcAdm.AbrirDetalhesProcAdm(prListaHistorico.ItemEDSelecionado.nroInt)
                        Else
                            goGeral.FunGen.Aviso("Automódulo PRACAFPROCADM não carregado.", Nothing)
                        End If
                    ElseIf .tipo.Contains("Juízo") Then
                        Dim oPraCafJuizoAdm As Object
                        oPraCafJuizoAdm = goGeral.PegaAutoModulo("PRACAFJUIZOADM")
                        If Not oPraCafJuizoAdm Is Nothing Then
                            oPraCafJuizoAdm.AbrirFormDetalhesJuizo(prListaHistorico.ItemEDSelecionado.nroInt)
                        Else
                            goGeral.FunGen.Aviso("Automódulo PRACAFJUIZOADM não carregado.", Nothing)
                        End If
                    ElseIf .tipo.Contains("Aviso") Then

                    End If
                End With
            End If

        Catch ex As Exception
            ' Rethrown to prListaHistorico_MenuClick, which reports it.
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Opens the credential search dialog for all professional kinds. The picked holder is shown in
    ''' the text box and kept in Tag for BtnLocalizar. Company holders display as "code -
    ''' abbreviated name", and professionals display by name only. If the dialog returns Nothing,
    ''' the earlier selection stays.
    ''' </summary>
    Private Sub btnProcuraCreden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProcuraCreden.Click
        Try
            Dim pesquisa As New PRCAFLIB.frmPesquisaCredenciado

            ' Carrega os Criterios

            Dim ed As PRCAFLIB.FiscalizacaoWS.fiscalizacaoED = pesquisa.CarregaForm(PRCAFLIB.frmPesquisaCredenciado.enTipoPesquisaProfissional.TODOS)

            If ed IsNot Nothing Then
                If ed.credenciadoED IsNot Nothing Then
                    prCredenciado.Text = ed.credenciadoED.k200CodCliente & " - " & ed.credenciadoED.k200NomeAbrev
                    prCredenciado.Tag = ed.credenciadoED
                ElseIf ed.credenciadoProfissionalED IsNot Nothing Then
                    prCredenciado.Text = ed.credenciadoProfissionalED.k205Nome
                    prCredenciado.Tag = ed.credenciadoProfissionalED
                End If
            End If
        Catch ex As Exception
            Call CFunGen.TrataErro(ex)
        End Try
    End Sub
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Try
            ' Both actions need a selected result row, so they start disabled until BtnLocalizar
            ' finds records.
            prListaHistorico.ItemMenu("btnDetalhes").Enabled = False
            prListaHistorico.ItemMenu("btnCriterioReincidente").Enabled = False
        Catch ex As Exception
            Call CFunGen.TrataErro(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Builds a recidivism query from the selected row's client code, document and document UF,
    ''' then loads frmReincidente with it and the row's holder name. If no row is selected, nothing
    ''' is opened.
    ''' </summary>
    Private Sub BtnCriterioReincidente()
        Dim client As PRCAFLIB.HistoricoFiscalizacaoWS.HistoricoFiscalizacaoRNImplClient = Nothing
        Try
            Dim hist As PRCAFLIB.HistoricoFiscalizacaoWS.historicoReincidenteED

            client = New PRCAFLIB.HistoricoFiscalizacaoWS.HistoricoFiscalizacaoRNImplClient(PRCAFLIB.CCafGen.GetBind, PRCAFLIB.CCafGen.GetEndpointAddress("HistoricoFiscalizacao"))
            PRCAFLIB.CCafGen.gSubSetaDadosSessao(client)

            hist = New PRCAFLIB.HistoricoFiscalizacaoWS.historicoReincidenteED()

            If prListaHistorico.ItemEDSelecionado IsNot Nothing Then
                hist.codClienteKgid200 = CStr(prListaHistorico.ItemEDSelecionado.codClienteKgid200)
                hist.docIdentKgid205 = CStr(prListaHistorico.ItemEDSelecionado.docIdentKgid205)
                hist.ufDocIdentKgid205 = CStr(prListaHistorico.ItemEDSelecionado.ufDocIdentKgid205)

                Dim form As New frmReincidente
                form.CarregaForm(hist, CStr(prListaHistorico.ItemEDSelecionado.credenciado))
            End If


        Catch ex As Exception
            ' Rethrown to the menu handler, which reports it.
            Throw ex
        Finally
            FechaCliente(client)
        End Try
    End Sub

End Class
