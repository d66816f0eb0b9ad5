' Stand-ins of PRCAFLIB's windows (the library can't be had): the credenciado search dialog and
' the two panels that show an inspection, its history and its destination details. They read
' the sample data (DadosExemplo.xml).
Imports Stubs

Namespace PRCAFLIB

    ''' <summary>
    ''' Modal search of the credenciados, establishments and professionals, of one type when one is
    ''' given, narrowed by a name. OK gives the chosen one inside a fiscalizacaoED; Cancel, Nothing.
    ''' </summary>
    Public Class frmPesquisaCredenciado
        Inherits Form

        Public Enum enTipoPesquisaProfissional
            Ambos
            TODOS
        End Enum

        Private ReadOnly txtNome As New TextBox With {.Name = "txtNome", .Dock = DockStyle.Top}
        Private ReadOnly lvwCredenciados As New ListView With {.Name = "lvwCredenciados", .Dock = DockStyle.Fill, .View = View.Details,
            .FullRowSelect = True, .MultiSelect = False, .HideSelection = False}
        Private moTipo As TipoCredenciadoED

        Public Sub New()
            Text = "Pesquisa Credenciado"
            Size = New Size(620, 400)
            StartPosition = FormStartPosition.CenterParent
            Dim pnlBotoes As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 32, .FlowDirection = FlowDirection.RightToLeft}
            Dim btnCancelar As New Button With {.Name = "btnCancelar", .Text = "Cancelar", .DialogResult = DialogResult.Cancel}
            Dim btnOK As New Button With {.Name = "btnOK", .Text = "OK", .DialogResult = DialogResult.OK}
            pnlBotoes.Controls.AddRange({btnCancelar, btnOK})
            For Each sColuna As String In {"Tipo", "Código / Documento", "Nome", "Município"}
                lvwCredenciados.Columns.Add(sColuna, If(sColuna = "Nome", 240, 110))
            Next
            Controls.Add(lvwCredenciados)
            Controls.Add(txtNome)
            Controls.Add(New Label With {.Text = "Nome:", .Dock = DockStyle.Top, .Height = 16})
            Controls.Add(pnlBotoes)
            AcceptButton = btnOK
            CancelButton = btnCancelar
            AddHandler txtNome.TextChanged, Sub(sender, e) Lista()
            AddHandler lvwCredenciados.DoubleClick, Sub(sender, e) btnOK.PerformClick()
        End Sub

        Public Function CarregaForm(ByVal sTransacao As String, ByVal eTipoPesquisa As enTipoPesquisaProfissional) As FiscalizacaoWS.fiscalizacaoED
            Return CarregaForm(sTransacao, Nothing, eTipoPesquisa)
        End Function

        Public Function CarregaForm(ByVal eTipoPesquisa As enTipoPesquisaProfissional) As FiscalizacaoWS.fiscalizacaoED
            Return CarregaForm("", Nothing, eTipoPesquisa)
        End Function

        Public Function CarregaForm(ByVal sTransacao As String, ByVal oTipo As TipoCredenciadoED, ByVal eTipoPesquisa As enTipoPesquisaProfissional) As FiscalizacaoWS.fiscalizacaoED
            moTipo = oTipo
            Lista()
            If ShowDialog() <> DialogResult.OK OrElse lvwCredenciados.SelectedItems.Count = 0 Then Return Nothing
            Dim oEscolhido As Object = lvwCredenciados.SelectedItems(0).Tag
            Return New FiscalizacaoWS.fiscalizacaoED With {.credenciadoED = TryCast(oEscolhido, FiscalizacaoWS.credenciadoED),
                                                        .credenciadoProfissionalED = TryCast(oEscolhido, FiscalizacaoWS.credenciadoProfissionalED)}
        End Function

        ''' <summary>The credenciados of the chosen type whose name holds the text typed.</summary>
        Private Sub Lista()
            Dim oDados As DadosExemplo = DadosExemplo.Atual
            Dim iTipo As Integer = If(moTipo Is Nothing, 0, moTipo.CodigoTpCredenciado)
            lvwCredenciados.Items.Clear()
            For Each oCreden As FiscalizacaoWS.credenciadoED In oDados.Estabelecimentos.Where(Function(o) iTipo = 0 OrElse o.tpCredenKgid213 = iTipo)
                AdicionaLinha(oCreden, oCreden.tpCredenKgid213, oCreden.k200CodCliente, oCreden.k200NomeAbrev & " - " & oCreden.k200RzSocial, oCreden.municipioED)
            Next
            If iTipo = 0 OrElse iTipo = DadosExemplo.TIPO_PROFISSIONAL Then
                For Each oCreden As FiscalizacaoWS.credenciadoProfissionalED In oDados.Profissionais
                    AdicionaLinha(oCreden, DadosExemplo.TIPO_PROFISSIONAL, oCreden.k205DocIdent & "/" & oCreden.k205UfDocIdent, oCreden.k205Nome, oCreden.municipioED)
                Next
            End If
        End Sub

        Private Sub AdicionaLinha(ByVal oCreden As Object, ByVal iTipo As Integer, ByVal sCodigo As String, ByVal sNome As String, ByVal oMunic As FiscalizacaoWS.municipioED)
            If sNome.IndexOf(txtNome.Text.Trim, StringComparison.CurrentCultureIgnoreCase) < 0 Then Return
            lvwCredenciados.Items.Add(New ListViewItem({DadosExemplo.Atual.Descricao("TIPO_CREDENCIADO", iTipo), sCodigo, sNome, oMunic?.k32NomeMunic}) With {.Tag = oCreden})
        End Sub

    End Class

    ''' <summary>Shows an inspection's data: code, credenciado, dates, situation and the groups inspected.</summary>
    Public Class frmHistoricoOnline
        Inherits UserControl

        Public Sub New(ByVal oFiscalizacao As FiscalizacaoWS.fiscalizacaoED)
            Dim asLinhas As List(Of String) = Cabecalho(oFiscalizacao)
            asLinhas.Add("Grupos fiscalizados:")
            asLinhas.AddRange(If(oFiscalizacao.gruposFiscalizados, New FiscalizacaoWS.grupoFiscalizadoED() {}).Select(Function(oGrupo) "    " & oGrupo.descricao))
            Mostra(Me, asLinhas)
        End Sub

        ''' <summary>The lines that both panels start with.</summary>
        Friend Shared Function Cabecalho(ByVal oFisc As FiscalizacaoWS.fiscalizacaoED) As List(Of String)
            Dim oDados As DadosExemplo = DadosExemplo.Atual
            Dim Data As Func(Of Date, String) = Function(dData) If(dData = Date.MinValue, "", dData.ToString("dd/MM/yyyy HH:mm"))
            Return New List(Of String) From {
                "Fiscalização: " & oFisc.codAnoSeq & " (nº " & oFisc.nroIntFiscalizacao & ")",
                "Credenciado: " & DadosExemplo.NomeCredenciado(oFisc.credenciadoED, oFisc.credenciadoProfissionalED),
                "Tipo: " & oDados.Descricao("TIPO_FISCALIZACAO", oFisc.codGddTipoFiscalizacao) &
                    "    Situação: " & oDados.Descricao("SITUACAO_FISCALIZ", oFisc.codGddSituacaoFiscaliz),
                "Abertura: " & Data(oFisc.dthAbertura) & "    Encerramento: " & Data(oFisc.dthEncerramento),
                "Carga Off-Line: " & Data(oFisc.dthCargaOffline) & "    Carga On-Line: " & Data(oFisc.dthCargaOnline)}
        End Function

        Friend Shared Sub Mostra(ByVal oPainel As UserControl, ByVal asLinhas As IEnumerable(Of String))
            oPainel.AutoSize = True
            oPainel.Controls.Add(New Label With {.Name = "lblDados", .AutoSize = True, .Location = New Point(8, 8), .Text = String.Join(vbCrLf, asLinhas)})
        End Sub

    End Class

    ''' <summary>Shows an inspection's destination details: each group's criteria with their evaluation and destination.</summary>
    Public Class frmDetalhesDestinoFisc
        Inherits UserControl

        Public Sub New(ByVal oFiscalizacao As FiscalizacaoWS.fiscalizacaoED)
            Dim asLinhas As List(Of String) = frmHistoricoOnline.Cabecalho(oFiscalizacao)
            For Each oGrupo As FiscalizacaoWS.grupoFiscalizadoED In If(oFiscalizacao.gruposFiscalizados, New FiscalizacaoWS.grupoFiscalizadoED() {})
                asLinhas.Add(oGrupo.descricao)
                asLinhas.AddRange(If(oGrupo.criterios, New FiscalizacaoWS.criterioFiscalizadoED() {}).Select(
                    Function(oCrit) "    " & oCrit.descricao & ": " & oCrit.avaliacao & If(oCrit.destino = "", "", " - Destino: " & oCrit.destino)))
            Next
            frmHistoricoOnline.Mostra(Me, asLinhas)
        End Sub

    End Class

End Namespace
