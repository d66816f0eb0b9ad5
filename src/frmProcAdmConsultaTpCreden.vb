' Lets the user search administrative processes by credentialed-party type, a picked party, a
' municipality and a situation, and lists the results 50 at a time. The search button resets the
' paging offset and calls AtualizaLista. AtualizaLista builds the filter from the controls, calls
' the web service, appends the rows and fills the Portaria, Credenciado and Municipio columns. The
' footer button advances miContinuacao and calls AtualizaLista again, so rows accumulate.
' HabilitarBotoes keeps the details button tied to whether the list has rows. The details button
' hands the selected record to another module.
Imports PRD1LibNET
Imports PRCAFLIB

Public Class frmProcAdmConsultaTpCreden

#Region "Declarações"
    '@ Declarações
    Private miContinuacao As Integer = 0
    ''' <summary>
    ''' Page size. A page with exactly this many rows enables the footer button to fetch more.
    ''' </summary>
    Private Const miQtdReg As Integer = 50

#End Region

#Region "Construtor e destrutor"
    'Construtor
    Public Sub New()
        InitializeComponent()

        ' prlProcAdm gets its database handler before any other setup call. The list starts empty,
        ' so HabilitarBotoes disables the details button. Any failure is rethrown with the same
        ' message, so the form is not created.
        Try
            prlProcAdm.SetTrataBD(goTrataBD)
            CCafGen.MontarComboTipoCredenciado(Me.cboTipoCredenciado, CCafGen.enTipoComboCredenciado.estrutura, True, "CONS-PROC-ADM")
            prlProcAdm.ItemMenu("btnDetalhes").SetaPermissao(New CPermTrans("CAF", "PROCESSO-ADM", "C"))
            HabilitarBotoes()
            CCafGen.goEndereco.MontaComboMunicCEP(Me.cmbMunicipio, "RS", True, True, False)
            goTrataBD.MontaComboDominio(Me.cboSituacao, "SITUACAO_PROC_ADM", True, True)

        Catch ex As Exception
            'throw nova exceção
            Throw New Exception(ex.Message, ex)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Opens the party search, restricted to the chosen party type when one is selected. It stores
    ''' the result in txtCredenciado, with the name as Text and the record as Tag, which
    ''' AtualizaLista reads back by type.
    ''' </summary>
    Private Sub btnPesquisaCredenciado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPesquisaCredenciado.Click
        Try

            Dim lFormPesquisa As New frmPesquisaCredenciado
            Dim lResultadoPesquisa As FiscalizacaoWS.fiscalizacaoED = Nothing

            ' Index 0 or no selection (-1) searches across all types. Any higher index passes the
            ' selected item as a type filter.
            If (Me.cboTipoCredenciado.SelectedIndex <= 0) Then
                lResultadoPesquisa = lFormPesquisa.CarregaForm("CONS-PROC-ADM", frmPesquisaCredenciado.enTipoPesquisaProfissional.Ambos)
            Else
                lResultadoPesquisa = lFormPesquisa.CarregaForm("CONS-PROC-ADM", Me.cboTipoCredenciado.SelectedItem, frmPesquisaCredenciado.enTipoPesquisaProfissional.Ambos)
            End If

            ' Cleared first so that a cancelled search (Nothing) also drops the previous
            ' selection. Clearing the text also fires txtCredenciado_TextChanged, which clears
            ' Tag.
            Me.txtCredenciado.Text = ""
            Me.txtCredenciado.Tag = Nothing
            If Not lResultadoPesquisa Is Nothing Then
                If Not lResultadoPesquisa.credenciadoED Is Nothing Then
                    Me.txtCredenciado.Tag = lResultadoPesquisa.credenciadoED
                    Me.txtCredenciado.Text = lResultadoPesquisa.credenciadoED.k200NomeAbrev
                ElseIf Not lResultadoPesquisa.credenciadoProfissionalED Is Nothing Then
                    Me.txtCredenciado.Tag = lResultadoPesquisa.credenciadoProfissionalED
                    Me.txtCredenciado.Text = lResultadoPesquisa.credenciadoProfissionalED.k205Nome
                End If
            End If

        Catch ex As Exception
            CFunGen.TrataErro(ex)
        End Try
    End Sub


    ''' <summary>
    ''' A new search empties the list and restarts at offset 0. Errors from AtualizaLista are shown
    ''' here instead of propagating.
    ''' </summary>
    Private Sub prlProcAdm_BotaoLocalizarEnvia() Handles prlProcAdm.BotaoLocalizarEnvia
        Try
            prlProcAdm.LimpaLista()
            miContinuacao = 0
            AtualizaLista()
        Catch ex As Exception
            CFunGen.TrataErro(ex)
        End Try
    End Sub


#Region "AtualizaLista"
    ''' <summary>
    ''' Sends the criteria and paging window to the service and appends the returned page to the
    ''' list. Row i of the page is written to list row miContinuacao + i. For example, on the second
    ''' page, element 0 goes to row 50. This assumes the list already holds exactly miContinuacao
    ''' rows. Exceptions are rethrown to the caller.
    ''' </summary>
    Private Sub AtualizaLista()
        Dim lobjProcAdmWs As CafProcessoAdministrativoWS.CafProcessoAdministrativoRNImplClient = Nothing
        Try
            lobjProcAdmWs = New CafProcessoAdministrativoWS.CafProcessoAdministrativoRNImplClient(CCafGen.GetBind, CCafGen.GetEndpointAddress("CafProcessoAdministrativo"))
            Dim lPropriedadeLista As New CafProcessoAdministrativoWS.propriedadesLista
            Dim lProcAdmED As New CafProcessoAdministrativoWS.processoAdministrativoED
            Dim larrProcsAdmED() As CafProcessoAdministrativoWS.processoAdministrativoED

            ' Session data is set on the client before the request is sent.
            CCafGen.gSubSetaDadosSessao(lobjProcAdmWs)
            lPropriedadeLista.primeiro = miContinuacao
            lPropriedadeLista.quantidade = miQtdReg

            lProcAdmED.credenciadoEDPesquisa = New CafProcessoAdministrativoWS.credenciadoCafED
            Dim lTemCriterios As Boolean = False

            If (Not cboTipoCredenciado.SelectedItem Is Nothing) And (Not cboTipoCredenciado.Text.Equals("")) Then
                Dim i32CodTipoCreden As Integer = cboTipoCredenciado.SelectedItem.CodigoTpCredenciado
                ' A despachante type is sent as a professional type (tpProfisKgid206). Every other
                ' type goes as a credentialed type (tpCredenKgid213). Each value is sent with its
                ' Specified flag, so the service sees it.
                If i32CodTipoCreden = Geral.TPCreden.eDespachante Then
                    lProcAdmED.credenciadoEDPesquisa.tpProfisKgid206 = i32CodTipoCreden
                    lProcAdmED.credenciadoEDPesquisa.tpProfisKgid206Specified = True
                Else
                    lProcAdmED.credenciadoEDPesquisa.tpCredenKgid213 = i32CodTipoCreden
                    lProcAdmED.credenciadoEDPesquisa.tpCredenKgid213Specified = True
                End If
                lTemCriterios = True
            End If

            If Not Me.txtCredenciado.Tag Is Nothing Then
                ' The Tag holds whichever record type the party search returned. A structure
                ' filters by client code. A professional filters by document number plus its
                ' state.
                If TypeOf Me.txtCredenciado.Tag Is FiscalizacaoWS.credenciadoED Then
                    lProcAdmED.credenciadoEDPesquisa.codClienteKgid200 = CType(Me.txtCredenciado.Tag, FiscalizacaoWS.credenciadoED).k200CodCliente
                ElseIf TypeOf Me.txtCredenciado.Tag Is FiscalizacaoWS.credenciadoProfissionalED Then
                    lProcAdmED.credenciadoEDPesquisa.docIdentKgid205 = CType(Me.txtCredenciado.Tag, FiscalizacaoWS.credenciadoProfissionalED).k205DocIdent
                    lProcAdmED.credenciadoEDPesquisa.ufDocIdentKgid205 = CType(Me.txtCredenciado.Tag, FiscalizacaoWS.credenciadoProfissionalED).k205UfDocIdent
                End If
                lTemCriterios = True
            End If

            If Not Me.cmbMunicipio.SelectedItem Is Nothing Then
                If Not cmbMunicipio.Text.Trim.Equals("") Then
                    lProcAdmED.codigoMunicipio = Me.cmbMunicipio.SelectedItem.codigoMunicipio
                    lProcAdmED.codigoMunicipioSpecified = True
                    lTemCriterios = True
                End If
            End If
            ' Val returns 0 for an empty or non-numeric value, so only a positive situation code
            ' counts as a criterion.
            If Val(Me.cboSituacao.Value) > 0 Then
                lTemCriterios = True
                lProcAdmED.codGddSituacProcAdm = Me.cboSituacao.Value
                lProcAdmED.codGddSituacProcAdmSpecified = True
            End If

            ' With no criterion, the service is not called and only a warning is shown.
            ' HabilitarBotoes still runs below.
            If Not lTemCriterios Then
                goGeral.FunGen.Aviso("É obrigatório informar no mínimo um critério de pesquisa.", Nothing)
            Else
                larrProcsAdmED = lobjProcAdmWs.pesquisaProcessoAdministrativo(lProcAdmED, lPropriedadeLista)

                If Not larrProcsAdmED Is Nothing Then
                    If larrProcsAdmED.Length > 0 Then
                        prlProcAdm.AddElemento(larrProcsAdmED, True)
                        prlProcAdm.AjustaColunas()
                        ' Enabled only when the page is full. For example, 50 rows enable fetching
                        ' more, while 37 rows mean the last page was reached.
                        prlProcAdm.BotaoRodapeEnable = larrProcsAdmED.Length = miQtdReg
                        Dim i32Cont As Integer = miContinuacao
                        ' Portaria becomes the year, a slash and the number left-padded with zeros
                        ' to four digits. For example, number 7 becomes "0007" and 123 becomes
                        ' "0123". The result is appended to whatever AddElemento left in the cell.
                        For i32Index As Integer = 0 To larrProcsAdmED.Length - 1

                            'Popula a Portaria
                            prlProcAdm.Item("Portaria", i32Cont) = prlProcAdm.Item("Portaria", i32Cont) & larrProcsAdmED(i32Index).anoPortaria & "/" & _
                                                                    Strings.StrDup(4 - larrProcsAdmED(i32Index).nroPortaria.ToString.Length, "0") & _
                                                                    larrProcsAdmED(i32Index).nroPortaria

                            'Popula o Credenciado
                            If larrProcsAdmED(i32Index).credenciadoCafLista.Length = 1 Then
                                ' A single structure shows its code, and its abbreviated name and
                                ' municipality when its record is present. Both are appended to
                                ' the existing cell text.
                                If larrProcsAdmED(i32Index).credenciadoCafLista(0).tpProfisKgid206 = 0 Then 'Se for Estrutura de Saúde
                                    prlProcAdm.Item("Credenciado", i32Cont) = larrProcsAdmED(i32Index).credenciadoCafLista(0).codClienteKgid200
                                    If Not larrProcsAdmED(i32Index).credenciadoCafLista(0).credenciadoGidED Is Nothing Then
                                        prlProcAdm.Item("Credenciado", i32Cont) = prlProcAdm.Item("Credenciado", i32Cont) & " - " & larrProcsAdmED(i32Index).credenciadoCafLista(0).credenciadoGidED.k200NomeAbrev
                                        prlProcAdm.Item("Municipio", i32Cont) = prlProcAdm.Item("Municipio", i32Cont) & larrProcsAdmED(i32Index).credenciadoCafLista(0).credenciadoGidED.municipioED.k32NomeMunic
                                    End If
                                Else 'Os demais tipo de profissionais
                                    If Not larrProcsAdmED(i32Index).credenciadoCafLista(0).credenciadoProfissionalED Is Nothing Then
                                        prlProcAdm.Item("Credenciado", i32Cont) = larrProcsAdmED(i32Index).credenciadoCafLista(0).credenciadoProfissionalED.k205Nome
                                        ' A professional's municipality is looked up from its
                                        ' municipality code through the address helper, not read
                                        ' from an embedded record.
                                        prlProcAdm.Item("Municipio", i32Cont) = CCafGen.goEndereco.DescrMunicCEP(larrProcsAdmED(i32Index).credenciadoCafLista(0).credenciadoProfissionalED.k205CodMunic).NomeMunicipio
                                    End If
                                End If
                            Else
                                ' With several parties, the party column always shows Diversos.
                                ' The municipality column shows the municipality of the first
                                ' party with data when every party with data shares it, and
                                ' Diversos otherwise. An empty party list leaves both cells as the
                                ' service returned them.
                                If larrProcsAdmED(i32Index).credenciadoCafLista.Length > 1 Then
                                    Dim lboDiverso As Boolean = False
                                    ' Set to Nothing for each process: a local declared in a loop keeps
                                    ' the last process's value otherwise.
                                    Dim lstrMunic As String = Nothing

                                    ' For each party, structure data takes precedence over
                                    ' professional data, and parties with neither are skipped. For
                                    ' example, municipalities A, A, B set lboDiverso, while A, A
                                    ' leaves the municipality as A.
                                    For i As Integer = 0 To larrProcsAdmED(i32Index).credenciadoCafLista.Length - 1
                                        If Not larrProcsAdmED(i32Index).credenciadoCafLista(i).credenciadoGidED Is Nothing Then
                                            Dim lCredenciado As CafProcessoAdministrativoWS.credenciadoCafED = larrProcsAdmED(i32Index).credenciadoCafLista(i)
                                            If lstrMunic Is Nothing Then lstrMunic = lCredenciado.credenciadoGidED.municipioED.k32NomeMunic
                                            If lstrMunic.ToString <> lCredenciado.credenciadoGidED.municipioED.k32NomeMunic.ToString Then
                                                lboDiverso = True
                                            End If
                                        Else
                                            If Not larrProcsAdmED(i32Index).credenciadoCafLista(i).credenciadoProfissionalED Is Nothing Then
                                                Dim lCredenciado As CafProcessoAdministrativoWS.credenciadoCafED = larrProcsAdmED(i32Index).credenciadoCafLista(i)
                                                If lstrMunic Is Nothing Then lstrMunic = lCredenciado.credenciadoProfissionalED.municipioED.k32NomeMunic
                                                If lstrMunic.ToString <> lCredenciado.credenciadoProfissionalED.municipioED.k32NomeMunic.ToString Then
                                                    lboDiverso = True
                                                End If
                                            End If
                                        End If
                                    Next
                                    If lboDiverso Then
                                        prlProcAdm.Item("Credenciado", i32Cont) = "Diversos"
                                        prlProcAdm.Item("Municipio", i32Cont) = "Diversos"
                                    Else
                                        prlProcAdm.Item("Credenciado", i32Cont) = "Diversos"
                                        prlProcAdm.Item("Municipio", i32Cont) = lstrMunic
                                    End If
                                End If
                            End If

                            i32Cont += 1
                        Next
                        ' Called again after the cells are filled, so column widths fit the text
                        ' just written.
                        prlProcAdm.AjustaColunas()
                    Else
                        ' On a footer click, this warning also appears when the previous page had
                        ' exactly 50 rows and nothing followed.
                        goGeral.FunGen.Aviso("Nenhum registro encontrado.", Nothing)
                    End If
                Else
                    goGeral.FunGen.Aviso("Nenhum registro encontrado.", Nothing)
                End If
            End If

            ' Runs after every attempt, including a warning with no criteria.
            HabilitarBotoes()

        Catch ex As Exception
            'throw nova exceção
            Throw New Exception(ex.Message, ex)
        Finally
            ' Runs on success and on error, including when the client was never created and the
            ' variable is still Nothing.
            FechaCliente(lobjProcAdmWs)
        End Try
    End Sub
#End Region


    ''' <summary>
    ''' Fired by the list, so the details button follows changes in its row count.
    ''' </summary>
    Private Sub prlProcAdm_HabilitaItensMenuLista() Handles prlProcAdm.HabilitaItensMenuLista
        Try
            HabilitarBotoes()
        Catch ex As Exception
            CFunGen.TrataErro(ex)
        End Try

    End Sub


    ''' <summary>
    ''' The details button is enabled only while the list has at least one row.
    ''' </summary>
    Private Sub HabilitarBotoes()
        Try
            prlProcAdm.ItemMenu("btnDetalhes").Enabled = (prlProcAdm.ContaItens > 0)
        Catch ex As Exception
            'throw nova exceção
            Throw New Exception(ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Errors from either branch, including those rethrown by AtualizaLista, are shown here.
    ''' </summary>
    Private Sub prlProcAdm_MenuClick(ByRef texto As String) Handles prlProcAdm.MenuClick
        Try
            Select Case texto
                Case "btnDetalhes"
                    ' Does nothing when no row is selected. AbrirDetalhesProcAdm is called
                    ' late-bound on the Object returned for the module key.
                    If Not prlProcAdm.ItemEDSelecionado Is Nothing Then
                        Dim lAutoModulo As Object = goGeral.PegaAutoModulo("PRACAFPROCADM")
                        If Not lAutoModulo Is Nothing Then
                            lAutoModulo.AbrirDetalhesProcAdm(prlProcAdm.ItemEDSelecionado)
                        Else
                            goGeral.FunGen.Aviso("Automódulo PRACAFprocadm não carregado.", Nothing)
                        End If
                    End If
                Case "btnRodape"
                    ' The offset is raised before reloading, and the list is not cleared, so the
                    ' next page is appended below the current rows.
                    miContinuacao += miQtdReg
                    AtualizaLista()
            End Select
        Catch ex As Exception
            CFunGen.TrataErro(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Emptying the text drops the stored party, so AtualizaLista no longer uses it as a criterion.
    ''' </summary>
    Private Sub txtCredenciado_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCredenciado.TextChanged
        Try
            If txtCredenciado.Text = "" Then
                txtCredenciado.Tag = Nothing
            End If
        Catch ex As Exception
            CFunGen.TrataErro(ex)
        End Try
    End Sub


    Private Sub cmbMunicipio_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMunicipio.SelectedIndexChanged
    End Sub

End Class
