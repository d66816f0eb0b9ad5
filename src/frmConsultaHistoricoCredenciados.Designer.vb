<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConsultaHistoricoCredenciados
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim btnHist As PRD1LibNET.CItemMenu = New PRD1LibNET.CItemMenu
        Dim btnFormulario As PRD1LibNET.CItemMenu = New PRD1LibNET.CItemMenu
        Dim seqCodFisc As PRD1LibNET.ColunaED = New PRD1LibNET.ColunaED
        Dim Coluna1 As PRD1LibNET.ColunaED = New PRD1LibNET.ColunaED
        Dim Coluna2 As PRD1LibNET.ColunaED = New PRD1LibNET.ColunaED
        Dim Coluna3 As PRD1LibNET.ColunaED = New PRD1LibNET.ColunaED
        Dim Coluna4 As PRD1LibNET.ColunaED = New PRD1LibNET.ColunaED
        Dim Coluna5 As PRD1LibNET.ColunaED = New PRD1LibNET.ColunaED
        Dim Coluna6 As PRD1LibNET.ColunaED = New PRD1LibNET.ColunaED
        Dim Coluna7 As PRD1LibNET.ColunaED = New PRD1LibNET.ColunaED
        Dim Coluna8 As PRD1LibNET.ColunaED = New PRD1LibNET.ColunaED
        Dim Coluna9 As PRD1LibNET.ColunaED = New PRD1LibNET.ColunaED
        Dim Coluna10 As PRD1LibNET.ColunaED = New PRD1LibNET.ColunaED
        Dim Coluna11 As PRD1LibNET.ColunaED = New PRD1LibNET.ColunaED
        Dim Coluna12 As PRD1LibNET.ColunaED = New PRD1LibNET.ColunaED
        Dim Coluna13 As PRD1LibNET.ColunaED = New PRD1LibNET.ColunaED
        Dim Coluna14 As PRD1LibNET.ColunaED = New PRD1LibNET.ColunaED
        Dim Coluna15 As PRD1LibNET.ColunaED = New PRD1LibNET.ColunaED
        Dim Coluna16 As PRD1LibNET.ColunaED = New PRD1LibNET.ColunaED
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConsultaHistoricoCredenciados))
        Me.prListaFiscalizacao = New PRD1LibNET.prLista
        Me.cmbMunicipio = New System.Windows.Forms.ComboBox
        Me.lblMunicipio = New System.Windows.Forms.Label
        Me.cboTipoCredenciado = New PRD1LibNET.prCombo
        Me.btnPesquisaCredenciado = New PRD1LibNET.prButton
        Me.txtCredenciado = New PRD1LibNET.prTextBox
        Me.prListaFiscalizacao.SuspendLayout()
        Me.SuspendLayout()
        '
        'prListaFiscalizacao
        '
        Me.prListaFiscalizacao.AccessibleRole = Nothing
        Me.prListaFiscalizacao.AlturaCriterio = 110
        Me.prListaFiscalizacao.AutoScrollMargin = Nothing
        Me.prListaFiscalizacao.AutoScrollMinSize = Nothing
        Me.prListaFiscalizacao.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.prListaFiscalizacao.BackgroundImage = Nothing
        Me.prListaFiscalizacao.BackgroundImageLayout = Nothing
        Me.prListaFiscalizacao.BarraCriteriosInfoMsg = Nothing
        Me.prListaFiscalizacao.BarraCriteriosSSTab = Nothing
        Me.prListaFiscalizacao.BarraStatus = True
        Me.prListaFiscalizacao.BorderStyle = Nothing
        Me.prListaFiscalizacao.BotaoDetalhesAlturaBotao = 23
        Me.prListaFiscalizacao.BotaoDetalhesGerarBotao = True
        Me.prListaFiscalizacao.BotaoDetalhesTitulo = "Detalhes..."
        Me.prListaFiscalizacao.BotaoDetalhesToolTip = "Detalhes"
        Me.prListaFiscalizacao.BotaoDetalhesVisible = False
        Me.prListaFiscalizacao.BotaoEditarAlturaBotao = 23
        Me.prListaFiscalizacao.BotaoEditarGerarBotao = True
        Me.prListaFiscalizacao.BotaoEditarTitulo = "Editar..."
        Me.prListaFiscalizacao.BotaoEditarToolTip = "Editar"
        Me.prListaFiscalizacao.BotaoEditarVisible = False
        Me.prListaFiscalizacao.BotaoExcluirAlturaBotao = 23
        Me.prListaFiscalizacao.BotaoExcluirGerarBotao = True
        Me.prListaFiscalizacao.BotaoExcluirTitulo = "Excluir"
        Me.prListaFiscalizacao.BotaoExcluirToolTip = "Excluir"
        Me.prListaFiscalizacao.BotaoExcluirVisible = False
        Me.prListaFiscalizacao.BotaoImprimirEnable = False
        Me.prListaFiscalizacao.BotaoImprimirText = "Imprimir"
        Me.prListaFiscalizacao.BotaoImprimirVisible = True
        Me.prListaFiscalizacao.BotaoLimparVisible = True
        Me.prListaFiscalizacao.BotaoLocalizarDefault = True
        Me.prListaFiscalizacao.BotaoLocalizarEnable = True
        Me.prListaFiscalizacao.BotaoLocalizarText = "Localizar"
        Me.prListaFiscalizacao.BotaoLocalizarVisible = True
        Me.prListaFiscalizacao.BotaoMovBaixo = True
        Me.prListaFiscalizacao.BotaoMovCima = True
        Me.prListaFiscalizacao.BotaoNovoAlturaBotao = 23
        Me.prListaFiscalizacao.BotaoNovoGerarBotao = True
        Me.prListaFiscalizacao.BotaoNovoTitulo = "Novo..."
        Me.prListaFiscalizacao.BotaoNovoToolTip = "Novo"
        Me.prListaFiscalizacao.BotaoNovoVisible = False
        Me.prListaFiscalizacao.BotaoRodapeEnable = True
        Me.prListaFiscalizacao.BotaoRodapeText = "Mais"
        Me.prListaFiscalizacao.BotaoRodapeVisible = True
        Me.prListaFiscalizacao.BotoesFecharAjuda = True
        Me.prListaFiscalizacao.BotoesLaterais = True
        Me.prListaFiscalizacao.BotoesMovimentoItens = PRD1LibNET.enBotoesMovimentoItens.Nenhum
        Me.prListaFiscalizacao.CabecalhoMultiLinha = False
        Me.prListaFiscalizacao.CabecalhoTituloImpressao = Nothing
        Me.prListaFiscalizacao.CausesValidation = Nothing
        btnHist.AlturaBotao = 23
        btnHist.BeginGroup = False
        btnHist.Checked = False
        btnHist.DefaultDblClick = False
        btnHist.Enabled = False
        btnHist.GerarBotao = True
        btnHist.Icone = Nothing
        btnHist.ItemMenuPai = ""
        btnHist.Name = "btnHist"
        btnHist.Nome = "btnHist"
        btnHist.TemPermissao = True
        btnHist.Titulo = "Histórico"
        btnHist.ToolTip = "Histórico"
        btnHist.TransacoesAssociadas = ""
        btnHist.Visible = True
        btnFormulario.AlturaBotao = 23
        btnFormulario.BeginGroup = False
        btnFormulario.Checked = False
        btnFormulario.DefaultDblClick = False
        btnFormulario.Enabled = False
        btnFormulario.GerarBotao = True
        btnFormulario.Icone = Nothing
        btnFormulario.ItemMenuPai = ""
        btnFormulario.Name = "btnFormulario"
        btnFormulario.Nome = "btnFormulario"
        btnFormulario.TemPermissao = True
        btnFormulario.Titulo = "Formulários"
        btnFormulario.ToolTip = ""
        btnFormulario.TransacoesAssociadas = ""
        btnFormulario.Visible = True
        Me.prListaFiscalizacao.ColecaoMenusPersonalizados.AddRange(New PRD1LibNET.CItemMenu() {btnHist, btnFormulario})
        seqCodFisc.Alinhamento = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        seqCodFisc.ColunaFinal = -1
        seqCodFisc.ColunaInicial = -1
        seqCodFisc.ColunaPai = ""
        seqCodFisc.DataPropertyName = ""
        seqCodFisc.HeaderText = "Código Fiscalização"
        seqCodFisc.Historico_PRCombos = ""
        seqCodFisc.Mascara = ""
        seqCodFisc.Mostrar_Codigo_Dominio = False
        seqCodFisc.Name = "seqCodFisc"
        seqCodFisc.Nivel = CType(0, Short)
        seqCodFisc.Ordenavel = True
        seqCodFisc.ReadOnly = True
        seqCodFisc.ReadOnly_ = True
        seqCodFisc.Tabela_Dominio = ""
        seqCodFisc.Tag = PRD1LibNET.BaseColunaED.enTypeTag.Nenhum
        seqCodFisc.Type = PRD1LibNET.BaseColunaED.enTypeColunm.Colunatexto
        seqCodFisc.Visible = True
        seqCodFisc.Width = 100
        Coluna1.Alinhamento = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Coluna1.ColunaFinal = -1
        Coluna1.ColunaInicial = -1
        Coluna1.ColunaPai = ""
        Coluna1.DataPropertyName = ""
        Coluna1.HeaderText = "Credenciado"
        Coluna1.Historico_PRCombos = ""
        Coluna1.Mascara = ""
        Coluna1.Mostrar_Codigo_Dominio = False
        Coluna1.Name = "credenciado"
        Coluna1.Nivel = CType(0, Short)
        Coluna1.Ordenavel = True
        Coluna1.ReadOnly = True
        Coluna1.ReadOnly_ = True
        Coluna1.Tabela_Dominio = ""
        Coluna1.Tag = PRD1LibNET.BaseColunaED.enTypeTag.Nenhum
        Coluna1.Type = PRD1LibNET.BaseColunaED.enTypeColunm.Colunatexto
        Coluna1.Visible = True
        Coluna1.Width = 100
        Coluna2.Alinhamento = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Coluna2.ColunaFinal = -1
        Coluna2.ColunaInicial = -1
        Coluna2.ColunaPai = ""
        Coluna2.DataPropertyName = ""
        Coluna2.HeaderText = "Data Abertura"
        Coluna2.Historico_PRCombos = ""
        Coluna2.Mascara = "dataAbertura"
        Coluna2.Mostrar_Codigo_Dominio = False
        Coluna2.Name = "dataAbertura"
        Coluna2.Nivel = CType(0, Short)
        Coluna2.Ordenavel = True
        Coluna2.ReadOnly = True
        Coluna2.ReadOnly_ = True
        Coluna2.Tabela_Dominio = ""
        Coluna2.Tag = PRD1LibNET.BaseColunaED.enTypeTag.Nenhum
        Coluna2.Type = PRD1LibNET.BaseColunaED.enTypeColunm.Colunatexto
        Coluna2.Visible = True
        Coluna2.Width = 100
        Coluna3.Alinhamento = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Coluna3.ColunaFinal = -1
        Coluna3.ColunaInicial = -1
        Coluna3.ColunaPai = ""
        Coluna3.DataPropertyName = ""
        Coluna3.HeaderText = "Município Credenciado"
        Coluna3.Historico_PRCombos = ""
        Coluna3.Mascara = ""
        Coluna3.Mostrar_Codigo_Dominio = False
        Coluna3.Name = "municipio"
        Coluna3.Nivel = CType(0, Short)
        Coluna3.Ordenavel = True
        Coluna3.ReadOnly = True
        Coluna3.ReadOnly_ = True
        Coluna3.Tabela_Dominio = ""
        Coluna3.Tag = PRD1LibNET.BaseColunaED.enTypeTag.Nenhum
        Coluna3.Type = PRD1LibNET.BaseColunaED.enTypeColunm.Colunatexto
        Coluna3.Visible = True
        Coluna3.Width = 100
        Coluna4.Alinhamento = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Coluna4.ColunaFinal = -1
        Coluna4.ColunaInicial = -1
        Coluna4.ColunaPai = ""
        Coluna4.DataPropertyName = ""
        Coluna4.HeaderText = "Equipe/Fiscal"
        Coluna4.Historico_PRCombos = ""
        Coluna4.Mascara = ""
        Coluna4.Mostrar_Codigo_Dominio = False
        Coluna4.Name = "equipe"
        Coluna4.Nivel = CType(0, Short)
        Coluna4.Ordenavel = True
        Coluna4.ReadOnly = True
        Coluna4.ReadOnly_ = True
        Coluna4.Tabela_Dominio = ""
        Coluna4.Tag = PRD1LibNET.BaseColunaED.enTypeTag.Nenhum
        Coluna4.Type = PRD1LibNET.BaseColunaED.enTypeColunm.Colunatexto
        Coluna4.Visible = True
        Coluna4.Width = 150
        Coluna5.Alinhamento = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Coluna5.ColunaFinal = -1
        Coluna5.ColunaInicial = -1
        Coluna5.ColunaPai = ""
        Coluna5.DataPropertyName = ""
        Coluna5.HeaderText = "Região"
        Coluna5.Historico_PRCombos = ""
        Coluna5.Mascara = ""
        Coluna5.Mostrar_Codigo_Dominio = False
        Coluna5.Name = "regiao"
        Coluna5.Nivel = CType(0, Short)
        Coluna5.Ordenavel = True
        Coluna5.ReadOnly = True
        Coluna5.ReadOnly_ = True
        Coluna5.Tabela_Dominio = ""
        Coluna5.Tag = PRD1LibNET.BaseColunaED.enTypeTag.Nenhum
        Coluna5.Type = PRD1LibNET.BaseColunaED.enTypeColunm.Colunatexto
        Coluna5.Visible = False
        Coluna5.Width = 100
        Coluna6.Alinhamento = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Coluna6.ColunaFinal = -1
        Coluna6.ColunaInicial = -1
        Coluna6.ColunaPai = ""
        Coluna6.DataPropertyName = ""
        Coluna6.HeaderText = "Situação"
        Coluna6.Historico_PRCombos = ""
        Coluna6.Mascara = ""
        Coluna6.Mostrar_Codigo_Dominio = False
        Coluna6.Name = "situacao"
        Coluna6.Nivel = CType(0, Short)
        Coluna6.Ordenavel = True
        Coluna6.ReadOnly = True
        Coluna6.ReadOnly_ = True
        Coluna6.Tabela_Dominio = ""
        Coluna6.Tag = PRD1LibNET.BaseColunaED.enTypeTag.Nenhum
        Coluna6.Type = PRD1LibNET.BaseColunaED.enTypeColunm.Colunatexto
        Coluna6.Visible = True
        Coluna6.Width = 100
        Coluna7.Alinhamento = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Coluna7.ColunaFinal = -1
        Coluna7.ColunaInicial = -1
        Coluna7.ColunaPai = ""
        Coluna7.DataPropertyName = ""
        Coluna7.HeaderText = "Tipo Fiscalização"
        Coluna7.Historico_PRCombos = ""
        Coluna7.Mascara = ""
        Coluna7.Mostrar_Codigo_Dominio = False
        Coluna7.Name = "tipoFiscalizacao"
        Coluna7.Nivel = CType(0, Short)
        Coluna7.Ordenavel = True
        Coluna7.ReadOnly = True
        Coluna7.ReadOnly_ = True
        Coluna7.Tabela_Dominio = ""
        Coluna7.Tag = PRD1LibNET.BaseColunaED.enTypeTag.Nenhum
        Coluna7.Type = PRD1LibNET.BaseColunaED.enTypeColunm.Colunatexto
        Coluna7.Visible = True
        Coluna7.Width = 100
        Coluna8.Alinhamento = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Coluna8.ColunaFinal = -1
        Coluna8.ColunaInicial = -1
        Coluna8.ColunaPai = ""
        Coluna8.DataPropertyName = ""
        Coluna8.HeaderText = "Nro Fiscalização"
        Coluna8.Historico_PRCombos = ""
        Coluna8.Mascara = ""
        Coluna8.Mostrar_Codigo_Dominio = False
        Coluna8.Name = "nroIntFiscalizacao"
        Coluna8.Nivel = CType(0, Short)
        Coluna8.Ordenavel = True
        Coluna8.ReadOnly = True
        Coluna8.ReadOnly_ = True
        Coluna8.Tabela_Dominio = ""
        Coluna8.Tag = PRD1LibNET.BaseColunaED.enTypeTag.Nenhum
        Coluna8.Type = PRD1LibNET.BaseColunaED.enTypeColunm.Colunatexto
        Coluna8.Visible = False
        Coluna8.Width = 100
        Coluna9.Alinhamento = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Coluna9.ColunaFinal = -1
        Coluna9.ColunaInicial = -1
        Coluna9.ColunaPai = ""
        Coluna9.DataPropertyName = ""
        Coluna9.HeaderText = "Data Carga Off-Line"
        Coluna9.Historico_PRCombos = ""
        Coluna9.Mascara = ""
        Coluna9.Mostrar_Codigo_Dominio = False
        Coluna9.Name = "dthCargaOffline"
        Coluna9.Nivel = CType(0, Short)
        Coluna9.Ordenavel = True
        Coluna9.ReadOnly = True
        Coluna9.ReadOnly_ = True
        Coluna9.Tabela_Dominio = ""
        Coluna9.Tag = PRD1LibNET.BaseColunaED.enTypeTag.Nenhum
        Coluna9.Type = PRD1LibNET.BaseColunaED.enTypeColunm.Colunatexto
        Coluna9.Visible = True
        Coluna9.Width = 100
        Coluna10.Alinhamento = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Coluna10.ColunaFinal = -1
        Coluna10.ColunaInicial = -1
        Coluna10.ColunaPai = ""
        Coluna10.DataPropertyName = ""
        Coluna10.HeaderText = "Data Carga On-Line"
        Coluna10.Historico_PRCombos = ""
        Coluna10.Mascara = ""
        Coluna10.Mostrar_Codigo_Dominio = False
        Coluna10.Name = "dthCargaOnline"
        Coluna10.Nivel = CType(0, Short)
        Coluna10.Ordenavel = True
        Coluna10.ReadOnly = True
        Coluna10.ReadOnly_ = True
        Coluna10.Tabela_Dominio = ""
        Coluna10.Tag = PRD1LibNET.BaseColunaED.enTypeTag.Nenhum
        Coluna10.Type = PRD1LibNET.BaseColunaED.enTypeColunm.Colunatexto
        Coluna10.Visible = True
        Coluna10.Width = 100
        Coluna11.Alinhamento = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Coluna11.ColunaFinal = -1
        Coluna11.ColunaInicial = -1
        Coluna11.ColunaPai = ""
        Coluna11.DataPropertyName = ""
        Coluna11.HeaderText = "Data Encerramento"
        Coluna11.Historico_PRCombos = ""
        Coluna11.Mascara = ""
        Coluna11.Mostrar_Codigo_Dominio = False
        Coluna11.Name = "dataEncerramento"
        Coluna11.Nivel = CType(0, Short)
        Coluna11.Ordenavel = True
        Coluna11.ReadOnly = True
        Coluna11.ReadOnly_ = True
        Coluna11.Tabela_Dominio = ""
        Coluna11.Tag = PRD1LibNET.BaseColunaED.enTypeTag.Nenhum
        Coluna11.Type = PRD1LibNET.BaseColunaED.enTypeColunm.Colunatexto
        Coluna11.Visible = True
        Coluna11.Width = 100
        Coluna12.Alinhamento = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Coluna12.ColunaFinal = -1
        Coluna12.ColunaInicial = -1
        Coluna12.ColunaPai = ""
        Coluna12.DataPropertyName = ""
        Coluna12.HeaderText = "Cancelada Por"
        Coluna12.Historico_PRCombos = ""
        Coluna12.Mascara = ""
        Coluna12.Mostrar_Codigo_Dominio = False
        Coluna12.Name = "canceladaPor"
        Coluna12.Nivel = CType(0, Short)
        Coluna12.Ordenavel = True
        Coluna12.ReadOnly = True
        Coluna12.ReadOnly_ = True
        Coluna12.Tabela_Dominio = ""
        Coluna12.Tag = PRD1LibNET.BaseColunaED.enTypeTag.Nenhum
        Coluna12.Type = PRD1LibNET.BaseColunaED.enTypeColunm.Colunatexto
        Coluna12.Visible = True
        Coluna12.Width = 100
        Coluna13.Alinhamento = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Coluna13.ColunaFinal = -1
        Coluna13.ColunaInicial = -1
        Coluna13.ColunaPai = ""
        Coluna13.DataPropertyName = ""
        Coluna13.HeaderText = "nroIntEquipe"
        Coluna13.Historico_PRCombos = ""
        Coluna13.Mascara = ""
        Coluna13.Mostrar_Codigo_Dominio = False
        Coluna13.Name = "nroIntEquipe"
        Coluna13.Nivel = CType(0, Short)
        Coluna13.Ordenavel = True
        Coluna13.ReadOnly = True
        Coluna13.ReadOnly_ = True
        Coluna13.Tabela_Dominio = ""
        Coluna13.Tag = PRD1LibNET.BaseColunaED.enTypeTag.Nenhum
        Coluna13.Type = PRD1LibNET.BaseColunaED.enTypeColunm.Colunatexto
        Coluna13.Visible = False
        Coluna13.Width = 100
        Coluna14.Alinhamento = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Coluna14.ColunaFinal = -1
        Coluna14.ColunaInicial = -1
        Coluna14.ColunaPai = ""
        Coluna14.DataPropertyName = ""
        Coluna14.HeaderText = "nroIntFiscal"
        Coluna14.Historico_PRCombos = ""
        Coluna14.Mascara = ""
        Coluna14.Mostrar_Codigo_Dominio = False
        Coluna14.Name = "nroIntFiscal"
        Coluna14.Nivel = CType(0, Short)
        Coluna14.Ordenavel = True
        Coluna14.ReadOnly = True
        Coluna14.ReadOnly_ = True
        Coluna14.Tabela_Dominio = ""
        Coluna14.Tag = PRD1LibNET.BaseColunaED.enTypeTag.Nenhum
        Coluna14.Type = PRD1LibNET.BaseColunaED.enTypeColunm.Colunatexto
        Coluna14.Visible = False
        Coluna14.Width = 100
        Coluna15.Alinhamento = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Coluna15.ColunaFinal = -1
        Coluna15.ColunaInicial = -1
        Coluna15.ColunaPai = ""
        Coluna15.DataPropertyName = ""
        Coluna15.HeaderText = "tpCredenKgid213"
        Coluna15.Historico_PRCombos = ""
        Coluna15.Mascara = ""
        Coluna15.Mostrar_Codigo_Dominio = False
        Coluna15.Name = "tpCredenKgid213"
        Coluna15.Nivel = CType(0, Short)
        Coluna15.Ordenavel = True
        Coluna15.ReadOnly = True
        Coluna15.ReadOnly_ = True
        Coluna15.Tabela_Dominio = ""
        Coluna15.Tag = PRD1LibNET.BaseColunaED.enTypeTag.Nenhum
        Coluna15.Type = PRD1LibNET.BaseColunaED.enTypeColunm.Colunatexto
        Coluna15.Visible = False
        Coluna15.Width = 100
        Coluna16.Alinhamento = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Coluna16.ColunaFinal = -1
        Coluna16.ColunaInicial = -1
        Coluna16.ColunaPai = ""
        Coluna16.DataPropertyName = ""
        Coluna16.HeaderText = "tpsituacao"
        Coluna16.Historico_PRCombos = ""
        Coluna16.Mascara = ""
        Coluna16.Mostrar_Codigo_Dominio = False
        Coluna16.Name = "tpsituacao"
        Coluna16.Nivel = CType(0, Short)
        Coluna16.Ordenavel = True
        Coluna16.ReadOnly = True
        Coluna16.ReadOnly_ = True
        Coluna16.Tabela_Dominio = ""
        Coluna16.Tag = PRD1LibNET.BaseColunaED.enTypeTag.Nenhum
        Coluna16.Type = PRD1LibNET.BaseColunaED.enTypeColunm.Colunatexto
        Coluna16.Visible = False
        Coluna16.Width = 100
        Me.prListaFiscalizacao.Colunas.AddRange(New PRD1LibNET.ColunaED() {seqCodFisc, Coluna1, Coluna2, Coluna3, Coluna4, Coluna5, Coluna6, Coluna7, Coluna8, Coluna9, Coluna10, Coluna11, Coluna12, Coluna13, Coluna14, Coluna15, Coluna16})
        Me.prListaFiscalizacao.ContadorPlural = "itens listados"
        Me.prListaFiscalizacao.ContadorSingular = "item listado"
        Me.prListaFiscalizacao.Controls.Add(Me.txtCredenciado)
        Me.prListaFiscalizacao.Controls.Add(Me.cmbMunicipio)
        Me.prListaFiscalizacao.Controls.Add(Me.lblMunicipio)
        Me.prListaFiscalizacao.Controls.Add(Me.cboTipoCredenciado)
        Me.prListaFiscalizacao.Controls.Add(Me.btnPesquisaCredenciado)
        Me.prListaFiscalizacao.Dialogo = False
        Me.prListaFiscalizacao.Dock = System.Windows.Forms.DockStyle.Fill
        Me.prListaFiscalizacao.ExecutaEventoMenuClick = True
        Me.prListaFiscalizacao.InfoStatus = ""
        Me.prListaFiscalizacao.ItemEDSelecionado = Nothing
        Me.prListaFiscalizacao.LaguraBotoesLaterais = PRD1LibNET.enLarguraBotoesLaterais.Padrao
        Me.prListaFiscalizacao.LinhaColunaBaseZERO = True
        Me.prListaFiscalizacao.Location = New System.Drawing.Point(0, 0)
        Me.prListaFiscalizacao.MultiSelect = False
        Me.prListaFiscalizacao.Name = "prListaFiscalizacao"
        Me.prListaFiscalizacao.OrientacaoImpressao = PRD1LibNET.enOrientacaoImpressao.Paisagem
        Me.prListaFiscalizacao.PermitirExclusaoLinhasPeloUsuario = False
        Me.prListaFiscalizacao.PermitirInclusaoLinhasPeloUsuario = False
        Me.prListaFiscalizacao.Size = New System.Drawing.Size(714, 424)
        Me.prListaFiscalizacao.TabIndex = 0
        Me.prListaFiscalizacao.TemCriterios = True
        Me.prListaFiscalizacao.UseWaitCursor = Nothing
        '
        'cmbMunicipio
        '
        Me.cmbMunicipio.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbMunicipio.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbMunicipio.FormattingEnabled = True
        Me.cmbMunicipio.Location = New System.Drawing.Point(123, 52)
        Me.cmbMunicipio.Name = "cmbMunicipio"
        Me.cmbMunicipio.Size = New System.Drawing.Size(292, 21)
        Me.cmbMunicipio.TabIndex = 40
        '
        'lblMunicipio
        '
        Me.lblMunicipio.AutoSize = True
        Me.lblMunicipio.Location = New System.Drawing.Point(24, 55)
        Me.lblMunicipio.Name = "lblMunicipio"
        Me.lblMunicipio.Size = New System.Drawing.Size(60, 13)
        Me.lblMunicipio.TabIndex = 39
        Me.lblMunicipio.Text = "Município: "
        '
        'cboTipoCredenciado
        '
        Me.cboTipoCredenciado.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.cboTipoCredenciado.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.cboTipoCredenciado.ChaveHistorico = ""
        Me.cboTipoCredenciado.ColDelim = "|"
        Me.cboTipoCredenciado.DisplayMember = ""
        Me.cboTipoCredenciado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipoCredenciado.LabelText = "Tipo Credenciado: "
        Me.cboTipoCredenciado.LeftControl = 100
        Me.cboTipoCredenciado.ListIndex = -1
        Me.cboTipoCredenciado.Location = New System.Drawing.Point(24, 25)
        Me.cboTipoCredenciado.MaxLength = 0
        Me.cboTipoCredenciado.Name = "cboTipoCredenciado"
        Me.cboTipoCredenciado.ReadOnly = False
        Me.cboTipoCredenciado.ReadOnly_ = False
        Me.cboTipoCredenciado.SelectedIndex = -1
        Me.cboTipoCredenciado.SelectedItem = Nothing
        Me.cboTipoCredenciado.SelectionLength = -1
        Me.cboTipoCredenciado.SelectionStart = -1
        Me.cboTipoCredenciado.Size = New System.Drawing.Size(391, 21)
        Me.cboTipoCredenciado.Sorted = False
        Me.cboTipoCredenciado.TabIndex = 1
        Me.cboTipoCredenciado.Tipo = PRD1LibNET.CFunGen.enTipo.Combo_Generico
        Me.cboTipoCredenciado.UsarHistorico = False
        Me.cboTipoCredenciado.Value = Nothing
        Me.cboTipoCredenciado.ValueCol = 0
        Me.cboTipoCredenciado.ValueMember = ""
        '
        'btnPesquisaCredenciado
        '
        Me.btnPesquisaCredenciado.Location = New System.Drawing.Point(421, 79)
        Me.btnPesquisaCredenciado.Name = "btnPesquisaCredenciado"
        Me.btnPesquisaCredenciado.Size = New System.Drawing.Size(29, 21)
        Me.btnPesquisaCredenciado.TabIndex = 3
        Me.btnPesquisaCredenciado.Text = "..."
        Me.btnPesquisaCredenciado.UseVisualStyleBackColor = True
        '
        'txtCredenciado
        '
        Me.txtCredenciado.AccessibleRole = Nothing
        Me.txtCredenciado.AceitaAcentos = False
        Me.txtCredenciado.AutoScrollMargin = Nothing
        Me.txtCredenciado.AutoScrollMinSize = Nothing
        Me.txtCredenciado.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.txtCredenciado.BackColor = System.Drawing.Color.Transparent
        Me.txtCredenciado.BackgroundImage = Nothing
        Me.txtCredenciado.BackgroundImageLayout = Nothing
        Me.txtCredenciado.Borda = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtCredenciado.BorderStyle = Nothing
        Me.txtCredenciado.CausesValidation = Nothing
        Me.txtCredenciado.ComMascara = False
        Me.txtCredenciado.LabelText = "Credenciado:"
        Me.txtCredenciado.LeftControl = 100
        Me.txtCredenciado.Location = New System.Drawing.Point(24, 80)
        Me.txtCredenciado.Mask = ""
        Me.txtCredenciado.MaxLenght = 0
        Me.txtCredenciado.MinimumSize = New System.Drawing.Size(5, 20)
        Me.txtCredenciado.Multiline = False
        Me.txtCredenciado.Name = "txtCredenciado"
        Me.txtCredenciado.NoBorderReadOnly = False
        Me.txtCredenciado.ReadOnly = True
        Me.txtCredenciado.ReadOnly_ = True
        Me.txtCredenciado.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.txtCredenciado.SelectedText = ""
        Me.txtCredenciado.SelectionLength = 0
        Me.txtCredenciado.SelectionStart = 0
        Me.txtCredenciado.Size = New System.Drawing.Size(391, 20)
        Me.txtCredenciado.SomenteMaiusculas = False
        Me.txtCredenciado.TabelaAceitos = ""
        Me.txtCredenciado.TabelaNaoAceitos = ""
        Me.txtCredenciado.TabIndex = 41
        Me.txtCredenciado.TabStop = False
        Me.txtCredenciado.Tipo = PRD1LibNET.prTextBase.enTipo.Normal
        Me.txtCredenciado.UsarAceitosNaoAceitos = False
        Me.txtCredenciado.UseWaitCursor = Nothing
        '
        'frmConsultaHistoricoCredenciados
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(714, 424)
        Me.Controls.Add(Me.prListaFiscalizacao)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(730, 459)
        Me.Name = "frmConsultaHistoricoCredenciados"
        Me.Text = "Fiscalização"
        Me.prListaFiscalizacao.ResumeLayout(False)
        Me.prListaFiscalizacao.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents prListaFiscalizacao As PRD1LibNET.prLista
    Friend WithEvents btnPesquisaCredenciado As PRD1LibNET.prButton
    Friend WithEvents cboTipoCredenciado As PRD1LibNET.prCombo
    Friend WithEvents cmbMunicipio As System.Windows.Forms.ComboBox
    Friend WithEvents lblMunicipio As System.Windows.Forms.Label
    Friend WithEvents txtCredenciado As PRD1LibNET.prTextBox
End Class
