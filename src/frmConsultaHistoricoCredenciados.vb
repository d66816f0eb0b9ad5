' A search screen that lists inspection records of accredited parties filtered by accredited type,
' a picked accredited party and/or municipality, and pages through the results fifty at a time.
' The constructor fills the type and municipality combos, and the lookup button stores the picked
' record in txtCredenciado.Tag, which AtualizaLista later inspects to choose the query keys. The
' list control drives the rest: its find button starts a fresh search, its footer button appends
' the next page using the miContinuacao offset, and its menu acts on the selected row.
' AtualizaLista builds one row of seventeen text cells per result and attaches each result object
' to its row, and the menu handlers cast that object back to get the internal inspection number.
Imports PRD1LibNET
Imports PRCAFLIB

Public Class frmConsultaHistoricoCredenciados

    ''' <summary>
    ''' Page size, used both as the requested quantity and as the step added to miContinuacao for
    ''' each "more" request.
    ''' </summary>
    Private Const iQTDCont As Integer = 50
    ''' <summary>
    ''' Offset of the current page within the accumulated list. For example, after two footer clicks
    ''' it is 100, so the service is asked for rows starting at 100 and the first returned item is
    ''' attached at list index 100.
    ''' </summary>
    Private miContinuacao As Integer = 0

    Public Sub New()

        ' Esta chamada é exigida pelo designer
        InitializeComponent()

        Try
            ' The "CONSHIST" context is also passed to the picker in btnPesquisaCredenciado_Click.
            CCafGen.MontarComboTipoCredenciado(cboTipoCredenciado, CCafGen.enTipoComboCredenciado.comSedeFilial, True, "CONSHIST")
            ' The municipality combo is filled only with municipalities of "RS".
            CCafGen.goEndereco.MontaComboMunicCEP(cmbMunicipio, "RS", True, True, False)
        Catch ex As Exception
            ' Rethrowing makes construction fail rather than leave a form with half-filled combos.
            Throw New Exception(ex.Message, ex)
        End Try

    End Sub

    Private Sub btnPesquisaCredenciado_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPesquisaCredenciado.Click
        Try
            Dim oClienteED As FiscalizacaoWS.fiscalizacaoED
            Dim oPesquisaCredenciado As frmPesquisaCredenciado = New frmPesquisaCredenciado

            ' An index of 0 or -1 (no selection) opens the picker without a type restriction;
            ' otherwise the selected TipoCredenciadoED restricts it.
            If cboTipoCredenciado.SelectedIndex <= 0 Then
                oClienteED = oPesquisaCredenciado.CarregaForm("CONSHIST", frmPesquisaCredenciado.enTipoPesquisaProfissional.Ambos)
            Else
                oClienteED = oPesquisaCredenciado.CarregaForm("CONSHIST", DirectCast(cboTipoCredenciado.SelectedItem, TipoCredenciadoED), frmPesquisaCredenciado.enTipoPesquisaProfissional.Ambos)
            End If

            ' Text and Tag are cleared first, so a picker that returns Nothing leaves no stale
            ' selection behind.
            txtCredenciado.Text = ""
            txtCredenciado.Tag = Nothing
            If Not (oClienteED Is Nothing) Then
                If Not (oClienteED.credenciadoED Is Nothing) Then
                    ' The whole record is kept in Tag; AtualizaLista tests its type to decide
                    ' whether to filter by client code or by identity document.
                    txtCredenciado.Tag = oClienteED.credenciadoED
                    txtCredenciado.Text = oClienteED.credenciadoED.k200NomeAbrev
                ElseIf Not (oClienteED.credenciadoProfissionalED Is Nothing) Then
                    txtCredenciado.Tag = oClienteED.credenciadoProfissionalED
                    txtCredenciado.Text = oClienteED.credenciadoProfissionalED.k205Nome
                End If
            End If

        Catch ex As Exception
            CFunGen.TrataErro(ex)
        End Try
    End Sub
    Private Sub prListaFiscalizacao_BotaoLocalizarEnvia() Handles prListaFiscalizacao.BotaoLocalizarEnvia
        Try

            ' The warning fires only when all three criteria are both textless and unselected; a
            ' combo with typed text but no selected item passes here, and AtualizaLista then
            ' repeats the check with its own rules.
            If ((cboTipoCredenciado.Text = "" And cboTipoCredenciado.SelectedItem Is Nothing) And _
                (txtCredenciado.Text = "" And txtCredenciado.Tag Is Nothing) _
                And (cmbMunicipio.Text = "" And cmbMunicipio.SelectedItem Is Nothing)) Then
                goGeral.FunGen.Aviso("É obrigatório informar no mínimo um critério de pesquisa.", Nothing)
                Exit Sub
            End If

            ' False means a new search: the list is cleared and the offset goes back to zero.
            AtualizaLista(False)
        Catch ex As Exception
            CFunGen.TrataErro(ex)
        End Try
    End Sub

    ''' <summary>
    ''' texto names the clicked menu item; values other than the three handled ones are ignored.
    ''' </summary>
    Private Sub prListaFiscalizacao_MenuClick(ByRef texto As String) Handles prListaFiscalizacao.MenuClick
        Try
            Dim oFiscalizacao As FiscalizacaoWS.fiscalizacaoED
            Dim frmHistorico As frmHistoricoCredenciado

            Select Case texto

                Case "btnHist"

                    If Not (prListaFiscalizacao.ItemEDSelecionado Is Nothing) Then
                        oFiscalizacao = DirectCast(prListaFiscalizacao.ItemEDSelecionado, FiscalizacaoWS.fiscalizacaoED)
                        ' ItemEDSelecionado is the result object attached to the row in
                        ' AtualizaLista.
                        frmHistorico = New frmHistoricoCredenciado(oFiscalizacao.nroIntFiscalizacao, False)
                        goGeral.ShowForm(frmHistorico, False)
                    End If

                Case "btnFormulario"

                    If Not (prListaFiscalizacao.ItemEDSelecionado Is Nothing) Then
                        ' The module object is late-bound, so AbrirFormBase is resolved at run
                        ' time and a missing module is reported to the user instead.
                        Dim oFiscal As Object = goGeral.PegaAutoModulo("PRACAF")
                        If Not (oFiscal Is Nothing) Then
                            oFiscalizacao = DirectCast(prListaFiscalizacao.ItemEDSelecionado, FiscalizacaoWS.fiscalizacaoED)
                            oFiscal.AbrirFormBase(oFiscalizacao.nroIntFiscalizacao)
                        Else
                            goGeral.FunGen.Aviso("Automódulo PRACAF não carregado.", Nothing)
                        End If
                    End If
                Case "btnRodape"
                    ' True keeps the current rows and appends the next page.
                    AtualizaLista(True)
                Case Else
            End Select
        Catch ex As Exception
            CFunGen.TrataErro(ex)
        End Try
    End Sub

    Private Sub prListaFiscalizacao_HabilitaItensMenuLista() Handles prListaFiscalizacao.HabilitaItensMenuLista
        Try
            Dim bItemSelecionado As Boolean = Not prListaFiscalizacao.ItemEDSelecionado Is Nothing
            prListaFiscalizacao.ItemMenu("btnHist").Enabled = bItemSelecionado
            ' Form is enabled only with a selected row, the "C" permission on CAF/FISCALIZACAO,
            ' and situation code 3 or 6; AndAlso stops before reading the situation when nothing
            ' is selected.
            prListaFiscalizacao.ItemMenu("btnFormulario").Enabled = bItemSelecionado AndAlso goGeral.PossuiPerm("CAF", "FISCALIZACAO", "C", Nothing) AndAlso (prListaFiscalizacao.ItemEDSelecionado.codGddSituacaoFiscaliz = 3 Or prListaFiscalizacao.ItemEDSelecionado.codGddSituacaoFiscaliz = 6)

        Catch ex As Exception
            CFunGen.TrataErro(ex)
        End Try
    End Sub

    Private Sub AtualizaLista(ByVal bMais As Boolean)
        Dim WSProxy As PRCAFLIB.FiscalizacaoWS.FiscalizacaoRNImplClient = Nothing
        Try

            Dim iCont As Integer
            ' iCont is set here but is reused later as the row loop counter.
            If bMais Then
                miContinuacao += iQTDCont
                iCont = miContinuacao
            Else
                ' The list is emptied before the offset is reset, so row indices and attached
                ' objects restart at 0.
                prListaFiscalizacao.LimpaLista()
                miContinuacao = 0
                iCont = 0
            End If

            ' A new proxy is created on each call and closed in Finally through FechaCliente,
            ' including on every early Exit Sub.
            WSProxy = New PRCAFLIB.FiscalizacaoWS.FiscalizacaoRNImplClient(PRCAFLIB.CCafGen.GetBind, PRCAFLIB.CCafGen.GetEndpointAddress("Fiscalizacao"))

            ' Session data is set on the proxy before any service call.
            CCafGen.gSubSetaDadosSessao(WSProxy)

            Dim oPesquisaED As FiscalizacaoWS.fiscalizacaoED = New FiscalizacaoWS.fiscalizacaoED
            Dim oPropriedades As New FiscalizacaoWS.propriedadesLista
            Dim bTemCriterio As Boolean = False


            ' primeiro carries the offset and quantidade the page size; for example, a third page
            ' asks for 50 rows from 100.
            oPropriedades.primeiro = miContinuacao
            oPropriedades.quantidade = iQTDCont

            ' A despachante type goes into the professional-type field and any other type into the
            ' accredited-type field; the Specified flags mark those values as set.
            If Not cboTipoCredenciado.SelectedItem Is Nothing And Not cboTipoCredenciado.Text.Equals("") Then
                Dim codTipoCredenciado As Integer = CInt(cboTipoCredenciado.SelectedItem.CodigoTpCredenciado)
                If codTipoCredenciado = Geral.TPCreden.eDespachante Then
                    oPesquisaED.tpProfisKgid206 = codTipoCredenciado
                    oPesquisaED.tpProfisKgid206Specified = True
                Else
                    oPesquisaED.tpCredenKgid213 = codTipoCredenciado
                    oPesquisaED.tpCredenKgid213Specified = True
                End If
                bTemCriterio = True
            End If

            If Not txtCredenciado.Tag Is Nothing Then
                If TypeOf txtCredenciado.Tag Is FiscalizacaoWS.credenciadoED Then
                    ' Tag is accessed late-bound; a company-type record contributes its client
                    ' code.
                    oPesquisaED.codClienteKgid200 = txtCredenciado.Tag.k200CodCliente
                    bTemCriterio = True
                ElseIf TypeOf txtCredenciado.Tag Is FiscalizacaoWS.credenciadoProfissionalED Then
                    ' A professional record is identified by document number together with its
                    ' issuing state.
                    oPesquisaED.docIdentKgid205 = txtCredenciado.Tag.k205DocIdent
                    oPesquisaED.ufDocIdentKgid205 = txtCredenciado.Tag.k205UfDocIdent
                    bTemCriterio = True
                End If
            End If

            If Not cmbMunicipio.SelectedItem Is Nothing And Not cmbMunicipio.Text.Trim.Equals("") Then
                oPesquisaED.codMunicipioPesquisa = cmbMunicipio.SelectedItem.codigoMunicipio
                oPesquisaED.codMunicipioPesquisaSpecified = True
                bTemCriterio = True
            End If

            ' Criteria count only when a combo has a selected item or Tag holds a known record
            ' type, so this second check can still reject the search.
            If bTemCriterio = False Then
                goGeral.FunGen.Aviso("É obrigatório informar no mínimo um critério de pesquisa.", Nothing)
                Exit Sub
            End If

            ' A Nothing result and an empty array are both treated below as "no results".
            Dim listaFiscalizacoes() As FiscalizacaoWS.fiscalizacaoED = WSProxy.pesquisaFiscalizacao(oPesquisaED, oPropriedades)

            If Not listaFiscalizacoes Is Nothing Then

                If (listaFiscalizacoes.Count > 0) Then

                    Dim oFiscalizacao As FiscalizacaoWS.fiscalizacaoED
                    Dim sCelulas As String(,) = Nothing

                    For iCont = 0 To listaFiscalizacoes.Length - 1

                        oFiscalizacao = listaFiscalizacoes(iCont)

                        ' ReDim Preserve can only grow the last dimension, so the grid is indexed
                        ' as sCelulas(column, row), with columns 0 to 16.
                        ReDim Preserve sCelulas(16, iCont)

                        sCelulas(0, iCont) = oFiscalizacao.codAnoSeq.ToString

                        ' A professional type of 0 shows "client code - abbreviated name";
                        ' otherwise, with an accredited type of 0, a despachante shows the
                        ' professional's name and other types the company name. When both types
                        ' are nonzero the cell stays empty.
                        If oFiscalizacao.tpProfisKgid206 = 0 Then
                            sCelulas(1, iCont) = oFiscalizacao.credenciadoED.k200CodCliente & " - " & oFiscalizacao.credenciadoED.k200NomeAbrev
                        ElseIf oFiscalizacao.tpCredenKgid213 = 0 Then

                            If oFiscalizacao.tpProfisKgid206 = Geral.TPCreden.eDespachante Then
                                sCelulas(1, iCont) = oFiscalizacao.credenciadoProfissionalED.k205Nome
                            Else
                                sCelulas(1, iCont) = oFiscalizacao.credenciadoED.k200RzSocial
                            End If
                        End If

                        ' Opening date is shown as day/month/year without time.
                        sCelulas(2, iCont) = oFiscalizacao.dthAbertura.ToString("dd/MM/yyyy")

                        ' The municipality comes from whichever party object is present, the
                        ' company record taking priority.
                        sCelulas(3, iCont) = ""
                        If Not oFiscalizacao.credenciadoED Is Nothing Then

                            If Not oFiscalizacao.credenciadoED.municipioED Is Nothing Then
                                sCelulas(3, iCont) = oFiscalizacao.credenciadoED.municipioED.k32NomeMunic
                            End If

                        ElseIf Not oFiscalizacao.credenciadoProfissionalED Is Nothing Then
                            If Not oFiscalizacao.credenciadoProfissionalED.municipioED Is Nothing Then
                                sCelulas(3, iCont) = oFiscalizacao.credenciadoProfissionalED.municipioED.k32NomeMunic
                            End If
                        End If

                        '--- Equipe/Fiscal
                        sCelulas(4, iCont) = ""
                        ' Type 1 takes the team name from the inspection itself; otherwise the
                        ' originating distribution is used, preferring its team over its inspector
                        ' when the team number is above zero.
                        If oFiscalizacao.codGddTipoFiscalizacao = 1 Then
                            Dim oEquipeRN As New EquipeRN
                            sCelulas(4, iCont) = oEquipeRN.BuscaNomeEquipe(oFiscalizacao.nroIntEquipe)

                        ElseIf oFiscalizacao.distribuicaoExpedienteEDOrigemFiscalizacao IsNot Nothing Then
                            If oFiscalizacao.distribuicaoExpedienteEDOrigemFiscalizacao.nroIntEquipe > 0 Then
                                Dim oEquipeRN As New EquipeRN
                                sCelulas(4, iCont) = oEquipeRN.BuscaNomeEquipe(oFiscalizacao.distribuicaoExpedienteEDOrigemFiscalizacao.nroIntEquipe)

                            ElseIf oFiscalizacao.distribuicaoExpedienteEDOrigemFiscalizacao.nroIntFiscal > 0 Then
                                Dim oFiscalRN As New FiscalRN()
                                sCelulas(4, iCont) = oFiscalRN.ConsultaNomeFiscal(oFiscalizacao.distribuicaoExpedienteEDOrigemFiscalizacao.nroIntFiscal)
                            End If

                        End If

                        'Regiao
                        sCelulas(5, iCont) = ""
                        ' Region is shown as "seat municipality - region code" from the same party
                        ' the name column used.
                        If oFiscalizacao.tpProfisKgid206 = Geral.TPCreden.eDespachante Then
                            If Not oFiscalizacao.credenciadoProfissionalED.municipioED Is Nothing Then
                                sCelulas(5, iCont) = oFiscalizacao.credenciadoProfissionalED.municipioED.nomeMunicipioSede & " - " & oFiscalizacao.credenciadoProfissionalED.municipioED.codigoRegiao
                            End If
                        ElseIf Not oFiscalizacao.credenciadoED.municipioED Is Nothing Then
                            sCelulas(5, iCont) = oFiscalizacao.credenciadoED.municipioED.nomeMunicipioSede & " - " & oFiscalizacao.credenciadoED.municipioED.codigoRegiao
                        End If

                        ' Situation and type codes are shown by their domain descriptions.
                        sCelulas(6, iCont) = goTrataBD.DescrDominio("SITUACAO_FISCALIZ", oFiscalizacao.codGddSituacaoFiscaliz)
                        sCelulas(7, iCont) = goTrataBD.DescrDominio("TIPO_FISCALIZACAO", oFiscalizacao.codGddTipoFiscalizacao)

                        ' Type 2 replaces the type text with "inspection type - expedient type"
                        ' when the originating expedient is present.
                        If oFiscalizacao.codGddTipoFiscalizacao = 2 Then
                            If Not oFiscalizacao.distribuicaoExpedienteEDOrigemFiscalizacao Is Nothing Then
                                If Not oFiscalizacao.distribuicaoExpedienteEDOrigemFiscalizacao.expedienteAux Is Nothing Then
                                    Dim sCodGddTipoExpediente As String
                                    sCodGddTipoExpediente = goTrataBD.DescrDominio("TIPO_FISCALIZACAO", oFiscalizacao.codGddTipoFiscalizacao) & " - " & goTrataBD.DescrDominio("TIPO_EXPEDIENTE", oFiscalizacao.distribuicaoExpedienteEDOrigemFiscalizacao.expedienteAux.codGddTipoExpediente)
                                    sCelulas(7, iCont) = sCodGddTipoExpediente
                                End If
                            End If
                        End If

                        ' Column 8 holds the internal inspection number as text.
                        sCelulas(8, iCont) = oFiscalizacao.nroIntFiscalizacao.ToString

                        ' Year 1 is the DateTime default, treated as "not set" and shown as an
                        ' empty cell.
                        If Not oFiscalizacao.dthCargaOffline.Year.Equals(1) Then
                            sCelulas(9, iCont) = oFiscalizacao.dthCargaOffline.ToString
                        Else
                            sCelulas(9, iCont) = ""
                        End If

                        If Not oFiscalizacao.dthCargaOnline.Year.Equals(1) Then
                            sCelulas(10, iCont) = oFiscalizacao.dthCargaOnline.ToString
                        Else
                            sCelulas(10, iCont) = ""
                        End If

                        If Not oFiscalizacao.dthEncerramento.Year.Equals(1) Then
                            sCelulas(11, iCont) = oFiscalizacao.dthEncerramento.ToString("dd/MM/yyyy")
                        Else
                            sCelulas(11, iCont) = ""
                        End If

                        'Canceladapor
                        If Not oFiscalizacao.dthCargaOnline.Year.Equals(1) Then
                            If oFiscalizacao.codGddSituacaoFiscaliz = 4 Then
                                sCelulas(12, iCont) = "Off-Line"
                            Else
                                sCelulas(12, iCont) = ""
                            End If
                        ElseIf oFiscalizacao.codGddSituacaoFiscaliz = 4 Then
                            sCelulas(12, iCont) = "On-Line"
                        Else
                            sCelulas(12, iCont) = ""
                        End If

                        ' Columns 13 and 14 hold the raw team and inspector numbers, taken from
                        ' the same sources as the Equipe/Fiscal column.
                        If oFiscalizacao.codGddTipoFiscalizacao = 1 Then
                            sCelulas(13, iCont) = oFiscalizacao.nroIntEquipe.ToString
                            sCelulas(14, iCont) = ""
                        ElseIf Not oFiscalizacao.distribuicaoExpedienteEDOrigemFiscalizacao Is Nothing Then
                            sCelulas(13, iCont) = oFiscalizacao.distribuicaoExpedienteEDOrigemFiscalizacao.nroIntEquipe.ToString
                            sCelulas(14, iCont) = oFiscalizacao.distribuicaoExpedienteEDOrigemFiscalizacao.nroIntFiscal.ToString
                        Else
                            sCelulas(13, iCont) = ""
                            sCelulas(14, iCont) = ""
                        End If

                        ' The accredited type code and situation code are also kept as text.
                        sCelulas(15, iCont) = oFiscalizacao.tpCredenKgid213.ToString
                        sCelulas(16, iCont) = oFiscalizacao.codGddSituacaoFiscaliz.ToString

                    Next

                    ' The whole page of rows is added in one call.
                    prListaFiscalizacao.AddElemento(sCelulas, False)

                    For iCont = listaFiscalizacoes.Length - 1 To 0 Step -1
                        ' Result objects are attached at offset positions; for example, item 3 of
                        ' the second page goes to index 53.
                        prListaFiscalizacao.ItemED(iCont + miContinuacao) = listaFiscalizacoes(iCont)
                    Next

                    ' A full page means more rows may exist: 50 returned enables the footer
                    ' button, 37 disables it.
                    prListaFiscalizacao.BotaoRodapeEnable = listaFiscalizacoes.Length = iQTDCont

                    prListaFiscalizacao.AjustaColunas()

                Else
                    ' An empty array disables the footer so no further page is requested.
                    goGeral.FunGen.Aviso("Não foram encontrados resultados", Nothing)
                    prListaFiscalizacao.BotaoRodapeEnable = False
                    Exit Sub
                End If
            Else
                goGeral.FunGen.Aviso("Não foram encontrados resultados", Nothing)
                prListaFiscalizacao.BotaoRodapeEnable = False
                Exit Sub
            End If
        Catch ex As Exception
            ' Errors go up to the calling event handler, which reports them through
            ' CFunGen.TrataErro.
            Throw New Exception(ex.Message, ex)
        Finally
            FechaCliente(WSProxy)
        End Try
    End Sub

    Private Sub txtCredenciado_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCredenciado.TextChanged
        Try
            ' Clearing the text also drops the stored record, so an emptied field no longer
            ' filters the search.
            If txtCredenciado.Text = "" Then
                txtCredenciado.Tag = Nothing
            End If
        Catch ex As Exception
            CFunGen.TrataErro(ex)
        End Try
    End Sub

End Class
