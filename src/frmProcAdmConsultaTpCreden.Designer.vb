<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProcAdmConsultaTpCreden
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
        Dim CafProcessoAdministrativo_numeroProcessoAdministrativoMa As PRD1LibNET.ColunaED = New PRD1LibNET.ColunaED
        Dim CafProcessoAdministrativo_credenciado As PRD1LibNET.ColunaED = New PRD1LibNET.ColunaED
        Dim CafProcessoAdministrativo_municipio As PRD1LibNET.ColunaED = New PRD1LibNET.ColunaED
        Dim CafProcessoAdministrativo_codigoSituacaoProcessoAdministrativo As PRD1LibNET.ColunaED = New PRD1LibNET.ColunaED
        Dim CafProcessoAdministrativo_portaria As PRD1LibNET.ColunaED = New PRD1LibNET.ColunaED
        Dim CafProcessoAdministrativo_dataAberturaCalculada As PRD1LibNET.ColunaED = New PRD1LibNET.ColunaED
        Dim CafProcessoAdministrativo_dataEncerramento As PRD1LibNET.ColunaED = New PRD1LibNET.ColunaED
        Me.prlProcAdm = New PRD1LibNET.prLista()
        Me.cmbMunicipio = New System.Windows.Forms.ComboBox()
        Me.lblMunicipio = New System.Windows.Forms.Label()
        Me.btnPesquisaCredenciado = New PRD1LibNET.prButton()
        Me.txtCredenciado = New PRD1LibNET.prTextBox()
        Me.cboTipoCredenciado = New PRD1LibNET.prCombo()
        Me.cboSituacao = New PRD1LibNET.prCombo()
        Me.prlProcAdm.SuspendLayout()
        Me.SuspendLayout()
        '
        'prlProcAdm
        '
        Me.prlProcAdm.AccessibleRole = Nothing
        Me.prlProcAdm.AlturaCriterio = 120
        Me.prlProcAdm.AutoScrollMargin = Nothing
        Me.prlProcAdm.AutoScrollMinSize = Nothing
        Me.prlProcAdm.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.prlProcAdm.BackgroundImage = Nothing
        Me.prlProcAdm.BackgroundImageLayout = Nothing
        Me.prlProcAdm.BarraCriteriosInfoMsg = Nothing
        Me.prlProcAdm.BarraCriteriosSSTab = Nothing
        Me.prlProcAdm.BarraStatus = True
        Me.prlProcAdm.BorderStyle = Nothing
        Me.prlProcAdm.BotaoDetalhesAlturaBotao = 23
        Me.prlProcAdm.BotaoDetalhesGerarBotao = True
        Me.prlProcAdm.BotaoDetalhesTitulo = "Detalhes..."
        Me.prlProcAdm.BotaoDetalhesToolTip = "Detalhes"
        Me.prlProcAdm.BotaoDetalhesVisible = True
        Me.prlProcAdm.BotaoEditarAlturaBotao = 23
        Me.prlProcAdm.BotaoEditarGerarBotao = True
        Me.prlProcAdm.BotaoEditarTitulo = "Editar..."
        Me.prlProcAdm.BotaoEditarToolTip = "Editar"
        Me.prlProcAdm.BotaoEditarVisible = False
        Me.prlProcAdm.BotaoExcluirAlturaBotao = 23
        Me.prlProcAdm.BotaoExcluirGerarBotao = True
        Me.prlProcAdm.BotaoExcluirTitulo = "Excluir"
        Me.prlProcAdm.BotaoExcluirToolTip = "Excluir"
        Me.prlProcAdm.BotaoExcluirVisible = False
        Me.prlProcAdm.BotaoImprimirEnable = False
        Me.prlProcAdm.BotaoImprimirText = "Imprimir"
        Me.prlProcAdm.BotaoImprimirVisible = True
        Me.prlProcAdm.BotaoLimparVisible = True
        Me.prlProcAdm.BotaoLocalizarDefault = True
        Me.prlProcAdm.BotaoLocalizarEnable = True
        Me.prlProcAdm.BotaoLocalizarText = "Localizar"
        Me.prlProcAdm.BotaoLocalizarVisible = True
        Me.prlProcAdm.BotaoMovBaixo = True
        Me.prlProcAdm.BotaoMovCima = True
        Me.prlProcAdm.BotaoNovoAlturaBotao = 23
        Me.prlProcAdm.BotaoNovoGerarBotao = True
        Me.prlProcAdm.BotaoNovoTitulo = "Novo..."
        Me.prlProcAdm.BotaoNovoToolTip = "Novo"
        Me.prlProcAdm.BotaoNovoVisible = False
        Me.prlProcAdm.BotaoRodapeEnable = False
        Me.prlProcAdm.BotaoRodapeText = "Mais"
        Me.prlProcAdm.BotaoRodapeVisible = True
        Me.prlProcAdm.BotoesFecharAjuda = True
        Me.prlProcAdm.BotoesLaterais = True
        Me.prlProcAdm.BotoesMovimentoItens = PRD1LibNET.enBotoesMovimentoItens.Nenhum
        Me.prlProcAdm.CabecalhoMultiLinha = False
        Me.prlProcAdm.CabecalhoTituloImpressao = Nothing
        Me.prlProcAdm.CausesValidation = Nothing
        CafProcessoAdministrativo_numeroProcessoAdministrativoMa.Alinhamento = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        CafProcessoAdministrativo_numeroProcessoAdministrativoMa.ColunaFinal = -1
        CafProcessoAdministrativo_numeroProcessoAdministrativoMa.ColunaInicial = -1
        CafProcessoAdministrativo_numeroProcessoAdministrativoMa.ColunaPai = ""
        CafProcessoAdministrativo_numeroProcessoAdministrativoMa.DataPropertyName = "'anoNroProcManual'/'seqCodProcManual'"
        CafProcessoAdministrativo_numeroProcessoAdministrativoMa.HeaderText = "Nº Processo"
        CafProcessoAdministrativo_numeroProcessoAdministrativoMa.Historico_PRCombos = ""
        CafProcessoAdministrativo_numeroProcessoAdministrativoMa.Mascara = "0000/000000"
        CafProcessoAdministrativo_numeroProcessoAdministrativoMa.Mostrar_Codigo_Dominio = False
        CafProcessoAdministrativo_numeroProcessoAdministrativoMa.Name = "NroProcesso"
        CafProcessoAdministrativo_numeroProcessoAdministrativoMa.Nivel = 0
        CafProcessoAdministrativo_numeroProcessoAdministrativoMa.Ordenavel = True
        CafProcessoAdministrativo_numeroProcessoAdministrativoMa.ReadOnly = True
        CafProcessoAdministrativo_numeroProcessoAdministrativoMa.ReadOnly_ = True
        CafProcessoAdministrativo_numeroProcessoAdministrativoMa.Somatorio = False
        CafProcessoAdministrativo_numeroProcessoAdministrativoMa.Tabela_Dominio = ""
        CafProcessoAdministrativo_numeroProcessoAdministrativoMa.Tag = PRD1LibNET.BaseColunaED.enTypeTag.[Decimal]
        CafProcessoAdministrativo_numeroProcessoAdministrativoMa.Type = PRD1LibNET.BaseColunaED.enTypeColunm.texto
        CafProcessoAdministrativo_numeroProcessoAdministrativoMa.Visible = True
        CafProcessoAdministrativo_numeroProcessoAdministrativoMa.Width = 100
        CafProcessoAdministrativo_credenciado.Alinhamento = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        CafProcessoAdministrativo_credenciado.ColunaFinal = -1
        CafProcessoAdministrativo_credenciado.ColunaInicial = -1
        CafProcessoAdministrativo_credenciado.ColunaPai = ""
        CafProcessoAdministrativo_credenciado.DataPropertyName = ""
        CafProcessoAdministrativo_credenciado.HeaderText = "Credenciado"
        CafProcessoAdministrativo_credenciado.Historico_PRCombos = ""
        CafProcessoAdministrativo_credenciado.Mascara = ""
        CafProcessoAdministrativo_credenciado.Mostrar_Codigo_Dominio = False
        CafProcessoAdministrativo_credenciado.Name = "Credenciado"
        CafProcessoAdministrativo_credenciado.Nivel = 0
        CafProcessoAdministrativo_credenciado.Ordenavel = True
        CafProcessoAdministrativo_credenciado.ReadOnly = True
        CafProcessoAdministrativo_credenciado.ReadOnly_ = True
        CafProcessoAdministrativo_credenciado.Somatorio = False
        CafProcessoAdministrativo_credenciado.Tabela_Dominio = ""
        CafProcessoAdministrativo_credenciado.Tag = PRD1LibNET.BaseColunaED.enTypeTag.[Decimal]
        CafProcessoAdministrativo_credenciado.Type = PRD1LibNET.BaseColunaED.enTypeColunm.texto
        CafProcessoAdministrativo_credenciado.Visible = True
        CafProcessoAdministrativo_credenciado.Width = 100
        CafProcessoAdministrativo_municipio.Alinhamento = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        CafProcessoAdministrativo_municipio.ColunaFinal = -1
        CafProcessoAdministrativo_municipio.ColunaInicial = -1
        CafProcessoAdministrativo_municipio.ColunaPai = ""
        CafProcessoAdministrativo_municipio.DataPropertyName = ""
        CafProcessoAdministrativo_municipio.HeaderText = "Município"
        CafProcessoAdministrativo_municipio.Historico_PRCombos = ""
        CafProcessoAdministrativo_municipio.Mascara = ""
        CafProcessoAdministrativo_municipio.Mostrar_Codigo_Dominio = False
        CafProcessoAdministrativo_municipio.Name = "Municipio"
        CafProcessoAdministrativo_municipio.Nivel = 0
        CafProcessoAdministrativo_municipio.Ordenavel = True
        CafProcessoAdministrativo_municipio.ReadOnly = True
        CafProcessoAdministrativo_municipio.ReadOnly_ = True
        CafProcessoAdministrativo_municipio.Somatorio = False
        CafProcessoAdministrativo_municipio.Tabela_Dominio = ""
        CafProcessoAdministrativo_municipio.Tag = PRD1LibNET.BaseColunaED.enTypeTag.[Decimal]
        CafProcessoAdministrativo_municipio.Type = PRD1LibNET.BaseColunaED.enTypeColunm.texto
        CafProcessoAdministrativo_municipio.Visible = True
        CafProcessoAdministrativo_municipio.Width = 100
        CafProcessoAdministrativo_codigoSituacaoProcessoAdministrativo.Alinhamento = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        CafProcessoAdministrativo_codigoSituacaoProcessoAdministrativo.ColunaFinal = -1
        CafProcessoAdministrativo_codigoSituacaoProcessoAdministrativo.ColunaInicial = -1
        CafProcessoAdministrativo_codigoSituacaoProcessoAdministrativo.ColunaPai = ""
        CafProcessoAdministrativo_codigoSituacaoProcessoAdministrativo.DataPropertyName = "codGddSituacProcAdm"
        CafProcessoAdministrativo_codigoSituacaoProcessoAdministrativo.HeaderText = "Situação"
        CafProcessoAdministrativo_codigoSituacaoProcessoAdministrativo.Historico_PRCombos = ""
        CafProcessoAdministrativo_codigoSituacaoProcessoAdministrativo.Mascara = ""
        CafProcessoAdministrativo_codigoSituacaoProcessoAdministrativo.Mostrar_Codigo_Dominio = False
        CafProcessoAdministrativo_codigoSituacaoProcessoAdministrativo.Name = "Situacao"
        CafProcessoAdministrativo_codigoSituacaoProcessoAdministrativo.Nivel = 0
        CafProcessoAdministrativo_codigoSituacaoProcessoAdministrativo.Ordenavel = True
        CafProcessoAdministrativo_codigoSituacaoProcessoAdministrativo.ReadOnly = True
        CafProcessoAdministrativo_codigoSituacaoProcessoAdministrativo.ReadOnly_ = True
        CafProcessoAdministrativo_codigoSituacaoProcessoAdministrativo.Somatorio = False
        CafProcessoAdministrativo_codigoSituacaoProcessoAdministrativo.Tabela_Dominio = "SITUACAO_PROC_ADM"
        CafProcessoAdministrativo_codigoSituacaoProcessoAdministrativo.Tag = PRD1LibNET.BaseColunaED.enTypeTag.[Decimal]
        CafProcessoAdministrativo_codigoSituacaoProcessoAdministrativo.Type = PRD1LibNET.BaseColunaED.enTypeColunm.texto
        CafProcessoAdministrativo_codigoSituacaoProcessoAdministrativo.Visible = True
        CafProcessoAdministrativo_codigoSituacaoProcessoAdministrativo.Width = 100
        CafProcessoAdministrativo_portaria.Alinhamento = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        CafProcessoAdministrativo_portaria.ColunaFinal = -1
        CafProcessoAdministrativo_portaria.ColunaInicial = -1
        CafProcessoAdministrativo_portaria.ColunaPai = ""
        CafProcessoAdministrativo_portaria.DataPropertyName = ""
        CafProcessoAdministrativo_portaria.HeaderText = "Portaria"
        CafProcessoAdministrativo_portaria.Historico_PRCombos = ""
        CafProcessoAdministrativo_portaria.Mascara = ""
        CafProcessoAdministrativo_portaria.Mostrar_Codigo_Dominio = False
        CafProcessoAdministrativo_portaria.Name = "Portaria"
        CafProcessoAdministrativo_portaria.Nivel = 0
        CafProcessoAdministrativo_portaria.Ordenavel = True
        CafProcessoAdministrativo_portaria.ReadOnly = True
        CafProcessoAdministrativo_portaria.ReadOnly_ = True
        CafProcessoAdministrativo_portaria.Somatorio = False
        CafProcessoAdministrativo_portaria.Tabela_Dominio = ""
        CafProcessoAdministrativo_portaria.Tag = PRD1LibNET.BaseColunaED.enTypeTag.[Decimal]
        CafProcessoAdministrativo_portaria.Type = PRD1LibNET.BaseColunaED.enTypeColunm.texto
        CafProcessoAdministrativo_portaria.Visible = True
        CafProcessoAdministrativo_portaria.Width = 100
        CafProcessoAdministrativo_dataAberturaCalculada.Alinhamento = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        CafProcessoAdministrativo_dataAberturaCalculada.ColunaFinal = -1
        CafProcessoAdministrativo_dataAberturaCalculada.ColunaInicial = -1
        CafProcessoAdministrativo_dataAberturaCalculada.ColunaPai = ""
        CafProcessoAdministrativo_dataAberturaCalculada.DataPropertyName = "dthAbertura"
        CafProcessoAdministrativo_dataAberturaCalculada.HeaderText = "Data Abertura"
        CafProcessoAdministrativo_dataAberturaCalculada.Historico_PRCombos = ""
        CafProcessoAdministrativo_dataAberturaCalculada.Mascara = ""
        CafProcessoAdministrativo_dataAberturaCalculada.Mostrar_Codigo_Dominio = False
        CafProcessoAdministrativo_dataAberturaCalculada.Name = "DataAbertura"
        CafProcessoAdministrativo_dataAberturaCalculada.Nivel = 0
        CafProcessoAdministrativo_dataAberturaCalculada.Ordenavel = True
        CafProcessoAdministrativo_dataAberturaCalculada.ReadOnly = True
        CafProcessoAdministrativo_dataAberturaCalculada.ReadOnly_ = True
        CafProcessoAdministrativo_dataAberturaCalculada.Somatorio = False
        CafProcessoAdministrativo_dataAberturaCalculada.Tabela_Dominio = ""
        CafProcessoAdministrativo_dataAberturaCalculada.Tag = PRD1LibNET.BaseColunaED.enTypeTag.Data
        CafProcessoAdministrativo_dataAberturaCalculada.Type = PRD1LibNET.BaseColunaED.enTypeColunm.texto
        CafProcessoAdministrativo_dataAberturaCalculada.Visible = True
        CafProcessoAdministrativo_dataAberturaCalculada.Width = 100
        CafProcessoAdministrativo_dataEncerramento.Alinhamento = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        CafProcessoAdministrativo_dataEncerramento.ColunaFinal = -1
        CafProcessoAdministrativo_dataEncerramento.ColunaInicial = -1
        CafProcessoAdministrativo_dataEncerramento.ColunaPai = ""
        CafProcessoAdministrativo_dataEncerramento.DataPropertyName = "dthEncerramento"
        CafProcessoAdministrativo_dataEncerramento.HeaderText = "Data Encerramento"
        CafProcessoAdministrativo_dataEncerramento.Historico_PRCombos = ""
        CafProcessoAdministrativo_dataEncerramento.Mascara = ""
        CafProcessoAdministrativo_dataEncerramento.Mostrar_Codigo_Dominio = False
        CafProcessoAdministrativo_dataEncerramento.Name = "DataEncerramento"
        CafProcessoAdministrativo_dataEncerramento.Nivel = 0
        CafProcessoAdministrativo_dataEncerramento.Ordenavel = True
        CafProcessoAdministrativo_dataEncerramento.ReadOnly = True
        CafProcessoAdministrativo_dataEncerramento.ReadOnly_ = True
        CafProcessoAdministrativo_dataEncerramento.Somatorio = False
        CafProcessoAdministrativo_dataEncerramento.Tabela_Dominio = ""
        CafProcessoAdministrativo_dataEncerramento.Tag = PRD1LibNET.BaseColunaED.enTypeTag.Data
        CafProcessoAdministrativo_dataEncerramento.Type = PRD1LibNET.BaseColunaED.enTypeColunm.texto
        CafProcessoAdministrativo_dataEncerramento.Visible = True
        CafProcessoAdministrativo_dataEncerramento.Width = 130
        Me.prlProcAdm.Colunas.AddRange(New PRD1LibNET.ColunaED() {CafProcessoAdministrativo_numeroProcessoAdministrativoMa, CafProcessoAdministrativo_credenciado, CafProcessoAdministrativo_municipio, CafProcessoAdministrativo_codigoSituacaoProcessoAdministrativo, CafProcessoAdministrativo_portaria, CafProcessoAdministrativo_dataAberturaCalculada, CafProcessoAdministrativo_dataEncerramento})
        Me.prlProcAdm.ContadorPlural = "processos listados"
        Me.prlProcAdm.ContadorSingular = "processo listado"
        Me.prlProcAdm.Controls.Add(Me.cboTipoCredenciado)
        Me.prlProcAdm.Controls.Add(Me.cboSituacao)
        Me.prlProcAdm.Controls.Add(Me.cmbMunicipio)
        Me.prlProcAdm.Controls.Add(Me.lblMunicipio)
        Me.prlProcAdm.Controls.Add(Me.btnPesquisaCredenciado)
        Me.prlProcAdm.Controls.Add(Me.txtCredenciado)
        Me.prlProcAdm.Dialogo = False
        Me.prlProcAdm.Dock = System.Windows.Forms.DockStyle.Fill
        Me.prlProcAdm.ExecutaEventoMenuClick = True
        Me.prlProcAdm.InfoStatus = ""
        Me.prlProcAdm.ItemEDSelecionado = Nothing
        Me.prlProcAdm.LaguraBotoesLaterais = PRD1LibNET.enLarguraBotoesLaterais.tamMedio
        Me.prlProcAdm.LinhaColunaBaseZERO = True
        Me.prlProcAdm.Location = New System.Drawing.Point(0, 0)
        Me.prlProcAdm.MultiSelect = False
        Me.prlProcAdm.Name = "prlProcAdm"
        Me.prlProcAdm.OrientacaoImpressao = PRD1LibNET.enOrientacaoImpressao.Retrato
        Me.prlProcAdm.PermitirExclusaoLinhasPeloUsuario = False
        Me.prlProcAdm.PermitirInclusaoLinhasPeloUsuario = False
        Me.prlProcAdm.Size = New System.Drawing.Size(714, 424)
        Me.prlProcAdm.TabIndex = 3
        Me.prlProcAdm.TemCriterios = True
        Me.prlProcAdm.TotalizacaoAtiva = False
        Me.prlProcAdm.UseWaitCursor = Nothing
        '
        'cmbMunicipio
        '
        Me.cmbMunicipio.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmbMunicipio.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbMunicipio.FormattingEnabled = True
        Me.cmbMunicipio.Location = New System.Drawing.Point(123, 44)
        Me.cmbMunicipio.Name = "cmbMunicipio"
        Me.cmbMunicipio.Size = New System.Drawing.Size(292, 21)
        Me.cmbMunicipio.TabIndex = 38
        '
        'lblMunicipio
        '
        Me.lblMunicipio.AutoSize = True
        Me.lblMunicipio.Location = New System.Drawing.Point(24, 47)
        Me.lblMunicipio.Name = "lblMunicipio"
        Me.lblMunicipio.Size = New System.Drawing.Size(60, 13)
        Me.lblMunicipio.TabIndex = 37
        Me.lblMunicipio.Text = "Município: "
        '
        'btnPesquisaCredenciado
        '
        Me.btnPesquisaCredenciado.Location = New System.Drawing.Point(421, 71)
        Me.btnPesquisaCredenciado.Name = "btnPesquisaCredenciado"
        Me.btnPesquisaCredenciado.Size = New System.Drawing.Size(29, 21)
        Me.btnPesquisaCredenciado.TabIndex = 2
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
        Me.txtCredenciado.Location = New System.Drawing.Point(24, 71)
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
        Me.txtCredenciado.TabIndex = 1
        Me.txtCredenciado.Tipo = PRD1LibNET.prTextBase.enTipo.texto
        Me.txtCredenciado.UsarAceitosNaoAceitos = False
        Me.txtCredenciado.UseWaitCursor = Nothing
        '
        'cboTipoCredenciado
        '
        Me.cboTipoCredenciado.AceitaAcentos = True
        Me.cboTipoCredenciado.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.cboTipoCredenciado.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.cboTipoCredenciado.ChaveHistorico = ""
        Me.cboTipoCredenciado.ColDelim = "|"
        Me.cboTipoCredenciado.DisplayMember = ""
        Me.cboTipoCredenciado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTipoCredenciado.LabelText = "Tipo Credenciado:"
        Me.cboTipoCredenciado.LeftControl = 100
        Me.cboTipoCredenciado.ListIndex = -1
        Me.cboTipoCredenciado.Location = New System.Drawing.Point(24, 17)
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
        Me.cboTipoCredenciado.TabIndex = 0
        Me.cboTipoCredenciado.Tipo = PRD1LibNET.CFunGen.enTipo.texto
        Me.cboTipoCredenciado.UsarHistorico = False
        Me.cboTipoCredenciado.Value = Nothing
        Me.cboTipoCredenciado.ValueCol = 0
        Me.cboTipoCredenciado.ValueMember = ""
        '
        'cboSituacao
        '
        Me.cboSituacao.AceitaAcentos = True
        Me.cboSituacao.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.None
        Me.cboSituacao.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.None
        Me.cboSituacao.ChaveHistorico = ""
        Me.cboSituacao.ColDelim = "|"
        Me.cboSituacao.DisplayMember = ""
        Me.cboSituacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSituacao.LabelText = "Situação:"
        Me.cboSituacao.LeftControl = 100
        Me.cboSituacao.ListIndex = -1
        Me.cboSituacao.Location = New System.Drawing.Point(24, 97)
        Me.cboSituacao.MaxLength = 0
        Me.cboSituacao.Name = "cboSituacao"
        Me.cboSituacao.ReadOnly = False
        Me.cboSituacao.ReadOnly_ = False
        Me.cboSituacao.SelectedIndex = -1
        Me.cboSituacao.SelectedItem = Nothing
        Me.cboSituacao.SelectionLength = -1
        Me.cboSituacao.SelectionStart = -1
        Me.cboSituacao.Size = New System.Drawing.Size(391, 21)
        Me.cboSituacao.Sorted = False
        Me.cboSituacao.TabIndex = 39
        Me.cboSituacao.Tipo = PRD1LibNET.CFunGen.enTipo.texto
        Me.cboSituacao.UsarHistorico = False
        Me.cboSituacao.Value = Nothing
        Me.cboSituacao.ValueCol = 1
        Me.cboSituacao.ValueMember = ""
        '
        'frmProcAdmConsultaTpCreden
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(714, 424)
        Me.Controls.Add(Me.prlProcAdm)
        Me.MinimumSize = New System.Drawing.Size(730, 459)
        Me.Name = "frmProcAdmConsultaTpCreden"
        Me.Text = "Consulta Processo Administrativo por Tipo de Credenciado"
        Me.prlProcAdm.ResumeLayout(False)
        Me.prlProcAdm.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents prlProcAdm As PRD1LibNET.prLista
    Friend WithEvents btnPesquisaCredenciado As PRD1LibNET.prButton
    Friend WithEvents txtCredenciado As PRD1LibNET.prTextBox
    Friend WithEvents cmbMunicipio As System.Windows.Forms.ComboBox
    Friend WithEvents lblMunicipio As System.Windows.Forms.Label
    Friend WithEvents cboTipoCredenciado As PRD1LibNET.prCombo
    Friend WithEvents cboSituacao As PRD1LibNET.prCombo
End Class
