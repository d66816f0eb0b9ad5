<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConsultaHistoricoGeral
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim CItemMenu1 As PRD1LibNET.CItemMenu = New PRD1LibNET.CItemMenu
        Dim prColunaED1 As PRD1LibNET.ColunaED = New PRD1LibNET.ColunaED
        Dim prColunaED5 As PRD1LibNET.ColunaED = New PRD1LibNET.ColunaED
        Dim prColunaED12 As PRD1LibNET.ColunaED = New PRD1LibNET.ColunaED
        Dim prColunaED2 As PRD1LibNET.ColunaED = New PRD1LibNET.ColunaED
        Dim prColunaED4 As PRD1LibNET.ColunaED = New PRD1LibNET.ColunaED
        Dim prColunaED6 As PRD1LibNET.ColunaED = New PRD1LibNET.ColunaED
        Dim prColunaED7 As PRD1LibNET.ColunaED = New PRD1LibNET.ColunaED
        Dim prColunaED8 As PRD1LibNET.ColunaED = New PRD1LibNET.ColunaED
        Dim prColunaED9 As PRD1LibNET.ColunaED = New PRD1LibNET.ColunaED
        Dim prColunaED3 As PRD1LibNET.ColunaED = New PRD1LibNET.ColunaED
        Me.prListaHistorico = New PRD1LibNET.prLista
        Me.prCredenciado = New PRD1LibNET.prTextBox
        Me.chkAviso = New System.Windows.Forms.CheckBox
        Me.chkExpediente = New System.Windows.Forms.CheckBox
        Me.chkProcAdm = New System.Windows.Forms.CheckBox
        Me.chkJuizoAdm = New System.Windows.Forms.CheckBox
        Me.chkFiscalizacao = New System.Windows.Forms.CheckBox
        Me.btnProcuraCreden = New PRD1LibNET.prButton
        Me.prTipoCredenciado = New PRCAFLIB.prTipoCredenciado
        Me.chkIgnoraCancelados = New System.Windows.Forms.CheckBox
        Me.prListaHistorico.SuspendLayout()
        Me.SuspendLayout()
        '
        'prListaHistorico
        '
        Me.prListaHistorico.AccessibleRole = Nothing
        Me.prListaHistorico.AlturaCriterio = 88
        Me.prListaHistorico.AutoScrollMargin = Nothing
        Me.prListaHistorico.AutoScrollMinSize = Nothing
        Me.prListaHistorico.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.prListaHistorico.BackgroundImage = Nothing
        Me.prListaHistorico.BackgroundImageLayout = Nothing
        Me.prListaHistorico.BarraCriteriosInfoMsg = Nothing
        Me.prListaHistorico.BarraCriteriosSSTab = Nothing
        Me.prListaHistorico.BarraStatus = True
        Me.prListaHistorico.BorderStyle = Nothing
        Me.prListaHistorico.BotaoDetalhesAlturaBotao = 23
        Me.prListaHistorico.BotaoDetalhesGerarBotao = True
        Me.prListaHistorico.BotaoDetalhesTitulo = "Detalhes..."
        Me.prListaHistorico.BotaoDetalhesTituloBotao = "Detalhes..."
        Me.prListaHistorico.BotaoDetalhesToolTip = "Detalhes"
        Me.prListaHistorico.BotaoDetalhesVisible = True
        Me.prListaHistorico.BotaoEditarAlturaBotao = 23
        Me.prListaHistorico.BotaoEditarGerarBotao = True
        Me.prListaHistorico.BotaoEditarTitulo = "Editar..."
        Me.prListaHistorico.BotaoEditarTituloBotao = "Editar..."
        Me.prListaHistorico.BotaoEditarToolTip = "Editar"
        Me.prListaHistorico.BotaoEditarVisible = False
        Me.prListaHistorico.BotaoExcluirAlturaBotao = 23
        Me.prListaHistorico.BotaoExcluirGerarBotao = True
        Me.prListaHistorico.BotaoExcluirTitulo = "Excluir"
        Me.prListaHistorico.BotaoExcluirTituloBotao = "Excluir"
        Me.prListaHistorico.BotaoExcluirToolTip = "Excluir"
        Me.prListaHistorico.BotaoExcluirVisible = False
        Me.prListaHistorico.BotaoImprimirEnable = False
        Me.prListaHistorico.BotaoImprimirText = "Imprimir"
        Me.prListaHistorico.BotaoImprimirVisible = True
        Me.prListaHistorico.BotaoLimparVisible = True
        Me.prListaHistorico.BotaoLocalizarDefault = False
        Me.prListaHistorico.BotaoLocalizarEnable = True
        Me.prListaHistorico.BotaoLocalizarText = "Localizar"
        Me.prListaHistorico.BotaoLocalizarVisible = True
        Me.prListaHistorico.BotaoMovBaixo = True
        Me.prListaHistorico.BotaoMovCima = True
        Me.prListaHistorico.BotaoNovoAlturaBotao = 23
        Me.prListaHistorico.BotaoNovoGerarBotao = True
        Me.prListaHistorico.BotaoNovoTitulo = "Novo..."
        Me.prListaHistorico.BotaoNovoTituloBotao = "Novo..."
        Me.prListaHistorico.BotaoNovoToolTip = "Novo"
        Me.prListaHistorico.BotaoNovoVisible = False
        Me.prListaHistorico.BotaoOkEnabled = True
        Me.prListaHistorico.BotaoOkTitulo = "OK"
        Me.prListaHistorico.BotaoRodapeEnable = False
        Me.prListaHistorico.BotaoRodapeText = "Mais"
        Me.prListaHistorico.BotaoRodapeVisible = True
        Me.prListaHistorico.BotoesAlinharAoTopoDoGrid = True
        Me.prListaHistorico.BotoesFecharAjuda = True
        Me.prListaHistorico.BotoesLaterais = True
        Me.prListaHistorico.BotoesMovimentoItens = CType(0, PRD1LibNET.enBotoesMovimentoItens)
        Me.prListaHistorico.CabecalhoColunasVisivel = True
        Me.prListaHistorico.CabecalhoMultiLinha = False
        Me.prListaHistorico.CabecalhoTituloImpressao = Nothing
        Me.prListaHistorico.CausesValidation = Nothing
        Me.prListaHistorico.CheckBoxes = False
        CItemMenu1.AlturaBotao = 35
        CItemMenu1.BeginGroup = False
        CItemMenu1.Checked = False
        CItemMenu1.DefaultDblClick = False
        CItemMenu1.Enabled = False
        CItemMenu1.GerarBotao = True
        CItemMenu1.Icone = Nothing
        CItemMenu1.ItemMenuPai = ""
        CItemMenu1.Name = "btnCriterioReincidente"
        CItemMenu1.Nome = "btnCriterioReincidente"
        CItemMenu1.TemPermissao = True
        CItemMenu1.Titulo = "Critério Reincidente"
        CItemMenu1.TituloBotao = "Critério Reincidente"
        CItemMenu1.ToolTip = ""
        CItemMenu1.TransacoesAssociadas = ""
        CItemMenu1.Visible = True
        Me.prListaHistorico.ColecaoMenusPersonalizados.AddRange(New PRD1LibNET.CItemMenu() {CItemMenu1})
        prColunaED1.Alinhamento = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        prColunaED1.ColunaFinal = -1
        prColunaED1.ColunaInicial = -1
        prColunaED1.ColunaPai = ""
        prColunaED1.DataPropertyName = "tipo"
        prColunaED1.HeaderText = "Tipo"
        prColunaED1.Historico_PRCombos = ""
        prColunaED1.Mascara = ""
        prColunaED1.Mostrar_Codigo_Dominio = False
        prColunaED1.Name = "tipo"
        prColunaED1.Nivel = 0
        prColunaED1.Ordenavel = True
        prColunaED1.ReadOnly = True
        prColunaED1.ReadOnly_ = True
        prColunaED1.Somatorio = False
        prColunaED1.Tabela_Dominio = ""
        prColunaED1.Tag = PRD1LibNET.BaseColunaED.enTypeTag.NotDefined
        prColunaED1.Type = PRD1LibNET.BaseColunaED.enTypeColunm.prLabel
        prColunaED1.Visible = True
        prColunaED1.Width = 100
        prColunaED5.Alinhamento = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        prColunaED5.ColunaFinal = -1
        prColunaED5.ColunaInicial = -1
        prColunaED5.ColunaPai = ""
        prColunaED5.DataPropertyName = "codigo"
        prColunaED5.HeaderText = "Código"
        prColunaED5.Historico_PRCombos = ""
        prColunaED5.Mascara = ""
        prColunaED5.Mostrar_Codigo_Dominio = False
        prColunaED5.Name = "codigo"
        prColunaED5.Nivel = 0
        prColunaED5.Ordenavel = True
        prColunaED5.ReadOnly = True
        prColunaED5.ReadOnly_ = True
        prColunaED5.Somatorio = False
        prColunaED5.Tabela_Dominio = ""
        prColunaED5.Tag = PRD1LibNET.BaseColunaED.enTypeTag.NotDefined
        prColunaED5.Type = PRD1LibNET.BaseColunaED.enTypeColunm.prLabel
        prColunaED5.Visible = True
        prColunaED5.Width = 100
        prColunaED12.Alinhamento = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        prColunaED12.ColunaFinal = -1
        prColunaED12.ColunaInicial = -1
        prColunaED12.ColunaPai = ""
        prColunaED12.DataPropertyName = "credenciado"
        prColunaED12.HeaderText = "Credenciado"
        prColunaED12.Historico_PRCombos = ""
        prColunaED12.Mascara = ""
        prColunaED12.Mostrar_Codigo_Dominio = False
        prColunaED12.Name = "credenciado"
        prColunaED12.Nivel = 0
        prColunaED12.Ordenavel = True
        prColunaED12.ReadOnly = True
        prColunaED12.ReadOnly_ = True
        prColunaED12.Somatorio = False
        prColunaED12.Tabela_Dominio = ""
        prColunaED12.Tag = PRD1LibNET.BaseColunaED.enTypeTag.NotDefined
        prColunaED12.Type = PRD1LibNET.BaseColunaED.enTypeColunm.prLabel
        prColunaED12.Visible = True
        prColunaED12.Width = 100
        prColunaED2.Alinhamento = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        prColunaED2.ColunaFinal = -1
        prColunaED2.ColunaInicial = -1
        prColunaED2.ColunaPai = ""
        prColunaED2.DataPropertyName = "situacao"
        prColunaED2.HeaderText = "Situação"
        prColunaED2.Historico_PRCombos = ""
        prColunaED2.Mascara = ""
        prColunaED2.Mostrar_Codigo_Dominio = False
        prColunaED2.Name = "situacao"
        prColunaED2.Nivel = 0
        prColunaED2.Ordenavel = True
        prColunaED2.ReadOnly = True
        prColunaED2.ReadOnly_ = True
        prColunaED2.Somatorio = False
        prColunaED2.Tabela_Dominio = ""
        prColunaED2.Tag = PRD1LibNET.BaseColunaED.enTypeTag.NotDefined
        prColunaED2.Type = PRD1LibNET.BaseColunaED.enTypeColunm.prLabel
        prColunaED2.Visible = True
        prColunaED2.Width = 100
        prColunaED4.Alinhamento = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        prColunaED4.ColunaFinal = -1
        prColunaED4.ColunaInicial = -1
        prColunaED4.ColunaPai = ""
        prColunaED4.DataPropertyName = "dataAbertura"
        prColunaED4.HeaderText = "Data Abertura"
        prColunaED4.Historico_PRCombos = ""
        prColunaED4.Mascara = ""
        prColunaED4.Mostrar_Codigo_Dominio = False
        prColunaED4.Name = "dthAbertura"
        prColunaED4.Nivel = 0
        prColunaED4.Ordenavel = True
        prColunaED4.ReadOnly = True
        prColunaED4.ReadOnly_ = True
        prColunaED4.Somatorio = False
        prColunaED4.Tabela_Dominio = ""
        prColunaED4.Tag = PRD1LibNET.BaseColunaED.enTypeTag.NotDefined
        prColunaED4.Type = PRD1LibNET.BaseColunaED.enTypeColunm.prLabel
        prColunaED4.Visible = True
        prColunaED4.Width = 100
        prColunaED6.Alinhamento = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        prColunaED6.ColunaFinal = -1
        prColunaED6.ColunaInicial = -1
        prColunaED6.ColunaPai = ""
        prColunaED6.DataPropertyName = "dataEncerramento"
        prColunaED6.HeaderText = "Data Encerramento"
        prColunaED6.Historico_PRCombos = ""
        prColunaED6.Mascara = ""
        prColunaED6.Mostrar_Codigo_Dominio = False
        prColunaED6.Name = "dthEncerramento"
        prColunaED6.Nivel = 0
        prColunaED6.Ordenavel = True
        prColunaED6.ReadOnly = True
        prColunaED6.ReadOnly_ = True
        prColunaED6.Somatorio = False
        prColunaED6.Tabela_Dominio = ""
        prColunaED6.Tag = PRD1LibNET.BaseColunaED.enTypeTag.NotDefined
        prColunaED6.Type = PRD1LibNET.BaseColunaED.enTypeColunm.prLabel
        prColunaED6.Visible = True
        prColunaED6.Width = 100
        prColunaED7.Alinhamento = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        prColunaED7.ColunaFinal = -1
        prColunaED7.ColunaInicial = -1
        prColunaED7.ColunaPai = ""
        prColunaED7.DataPropertyName = "pendencia"
        prColunaED7.HeaderText = "Pendência"
        prColunaED7.Historico_PRCombos = ""
        prColunaED7.Mascara = ""
        prColunaED7.Mostrar_Codigo_Dominio = False
        prColunaED7.Name = "pendencia"
        prColunaED7.Nivel = 0
        prColunaED7.Ordenavel = True
        prColunaED7.ReadOnly = True
        prColunaED7.ReadOnly_ = True
        prColunaED7.Somatorio = False
        prColunaED7.Tabela_Dominio = ""
        prColunaED7.Tag = PRD1LibNET.BaseColunaED.enTypeTag.NotDefined
        prColunaED7.Type = PRD1LibNET.BaseColunaED.enTypeColunm.prLabel
        prColunaED7.Visible = True
        prColunaED7.Width = 100
        prColunaED8.Alinhamento = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        prColunaED8.ColunaFinal = -1
        prColunaED8.ColunaInicial = -1
        prColunaED8.ColunaPai = ""
        prColunaED8.DataPropertyName = "apontamento"
        prColunaED8.HeaderText = "Apontamento"
        prColunaED8.Historico_PRCombos = ""
        prColunaED8.Mascara = ""
        prColunaED8.Mostrar_Codigo_Dominio = False
        prColunaED8.Name = "apontamento"
        prColunaED8.Nivel = 0
        prColunaED8.Ordenavel = True
        prColunaED8.ReadOnly = True
        prColunaED8.ReadOnly_ = True
        prColunaED8.Somatorio = False
        prColunaED8.Tabela_Dominio = ""
        prColunaED8.Tag = PRD1LibNET.BaseColunaED.enTypeTag.NotDefined
        prColunaED8.Type = PRD1LibNET.BaseColunaED.enTypeColunm.prLabel
        prColunaED8.Visible = True
        prColunaED8.Width = 100
        prColunaED9.Alinhamento = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        prColunaED9.ColunaFinal = -1
        prColunaED9.ColunaInicial = -1
        prColunaED9.ColunaPai = ""
        prColunaED9.DataPropertyName = "infracao"
        prColunaED9.HeaderText = "Infração"
        prColunaED9.Historico_PRCombos = ""
        prColunaED9.Mascara = ""
        prColunaED9.Mostrar_Codigo_Dominio = False
        prColunaED9.Name = "infracao"
        prColunaED9.Nivel = 0
        prColunaED9.Ordenavel = True
        prColunaED9.ReadOnly = True
        prColunaED9.ReadOnly_ = True
        prColunaED9.Somatorio = False
        prColunaED9.Tabela_Dominio = ""
        prColunaED9.Tag = PRD1LibNET.BaseColunaED.enTypeTag.NotDefined
        prColunaED9.Type = PRD1LibNET.BaseColunaED.enTypeColunm.prLabel
        prColunaED9.Visible = True
        prColunaED9.Width = 100
        prColunaED3.Alinhamento = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        prColunaED3.ColunaFinal = -1
        prColunaED3.ColunaInicial = -1
        prColunaED3.ColunaPai = ""
        prColunaED3.DataPropertyName = "fiscalizacaoOrigem"
        prColunaED3.HeaderText = "Fiscalização Origem"
        prColunaED3.Historico_PRCombos = ""
        prColunaED3.Mascara = ""
        prColunaED3.Mostrar_Codigo_Dominio = False
        prColunaED3.Name = "fiscOrigem"
        prColunaED3.Nivel = 0
        prColunaED3.Ordenavel = True
        prColunaED3.ReadOnly = True
        prColunaED3.ReadOnly_ = True
        prColunaED3.Somatorio = False
        prColunaED3.Tabela_Dominio = ""
        prColunaED3.Tag = PRD1LibNET.BaseColunaED.enTypeTag.NotDefined
        prColunaED3.Type = PRD1LibNET.BaseColunaED.enTypeColunm.prLabel
        prColunaED3.Visible = True
        prColunaED3.Width = 100
        Me.prListaHistorico.Colunas.AddRange(New PRD1LibNET.ColunaED() {prColunaED1, prColunaED5, prColunaED12, prColunaED2, prColunaED4, prColunaED6, prColunaED7, prColunaED8, prColunaED9, prColunaED3})
        Me.prListaHistorico.ContadorPlural = "itens listados"
        Me.prListaHistorico.ContadorSingular = "item listado"
        Me.prListaHistorico.Controls.Add(Me.prCredenciado)
        Me.prListaHistorico.Controls.Add(Me.chkAviso)
        Me.prListaHistorico.Controls.Add(Me.chkExpediente)
        Me.prListaHistorico.Controls.Add(Me.chkProcAdm)
        Me.prListaHistorico.Controls.Add(Me.chkJuizoAdm)
        Me.prListaHistorico.Controls.Add(Me.chkFiscalizacao)
        Me.prListaHistorico.Controls.Add(Me.btnProcuraCreden)
        Me.prListaHistorico.Controls.Add(Me.prTipoCredenciado)
        Me.prListaHistorico.Controls.Add(Me.chkIgnoraCancelados)
        Me.prListaHistorico.Dialogo = False
        Me.prListaHistorico.Dock = System.Windows.Forms.DockStyle.Fill
        Me.prListaHistorico.ExecutaEventoMenuClick = True
        Me.prListaHistorico.GridLines = False
        Me.prListaHistorico.InfoStatus = ""
        Me.prListaHistorico.ItemEDSelecionado = Nothing
        Me.prListaHistorico.LaguraBotoesLaterais = CType(75, PRD1LibNET.enLarguraBotoesLaterais)
        Me.prListaHistorico.LinhaColunaBaseZERO = True
        Me.prListaHistorico.ListaDragImage = Nothing
        Me.prListaHistorico.Location = New System.Drawing.Point(0, 0)
        Me.prListaHistorico.MultiSelect = True
        Me.prListaHistorico.Name = "prListaHistorico"
        Me.prListaHistorico.OrientacaoImpressao = CType(0, PRD1LibNET.enOrientacaoImpressao)
        Me.prListaHistorico.PermitirExclusaoLinhasPeloUsuario = False
        Me.prListaHistorico.PermitirInclusaoLinhasPeloUsuario = False
        Me.prListaHistorico.SelecaoDesabilitada = False
        Me.prListaHistorico.Size = New System.Drawing.Size(783, 406)
        Me.prListaHistorico.TabIndex = 0
        Me.prListaHistorico.TemCriterios = True
        Me.prListaHistorico.TotalizacaoAtiva = False
        Me.prListaHistorico.UseWaitCursor = Nothing
        '
        'prCredenciado
        '
        Me.prCredenciado.AccessibleRole = Nothing
        Me.prCredenciado.AceitaAcentos = False
        Me.prCredenciado.AutoScrollMargin = Nothing
        Me.prCredenciado.AutoScrollMinSize = Nothing
        Me.prCredenciado.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.prCredenciado.BackColor = System.Drawing.Color.Transparent
        Me.prCredenciado.BackgroundImage = Nothing
        Me.prCredenciado.BackgroundImageLayout = Nothing
        Me.prCredenciado.Borda = System.Windows.Forms.BorderStyle.Fixed3D
        Me.prCredenciado.BorderStyle = Nothing
        Me.prCredenciado.CausesValidation = Nothing
        Me.prCredenciado.ComMascara = False
        Me.prCredenciado.LabelText = "Credenciado:"
        Me.prCredenciado.LeftControl = 102
        Me.prCredenciado.LimpaQuandoZero = True
        Me.prCredenciado.Location = New System.Drawing.Point(12, 41)
        Me.prCredenciado.Mask = ""
        Me.prCredenciado.MaxLenght = 0
        Me.prCredenciado.MaxLength = 0
        Me.prCredenciado.MinimumSize = New System.Drawing.Size(5, 20)
        Me.prCredenciado.Multiline = False
        Me.prCredenciado.Name = "prCredenciado"
        Me.prCredenciado.NoBorderReadOnly = False
        Me.prCredenciado.ReadOnly = True
        Me.prCredenciado.ReadOnly_ = True
        Me.prCredenciado.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.prCredenciado.SelectedText = ""
        Me.prCredenciado.SelectionLength = 0
        Me.prCredenciado.SelectionStart = 0
        Me.prCredenciado.Size = New System.Drawing.Size(403, 20)
        Me.prCredenciado.SomenteMaiusculas = False
        Me.prCredenciado.TabelaAceitos = ""
        Me.prCredenciado.TabelaNaoAceitos = ""
        Me.prCredenciado.TabIndex = 45
        Me.prCredenciado.TextValor = 0
        Me.prCredenciado.Tipo = PRD1LibNET.prTextBase.enTipo.Texto
        Me.prCredenciado.UsarAceitosNaoAceitos = False
        Me.prCredenciado.UseWaitCursor = Nothing
        Me.prCredenciado.VlrMaxDecimais = 0
        Me.prCredenciado.VlrMaxTamanho = 0
        '
        'chkAviso
        '
        Me.chkAviso.AutoSize = True
        Me.chkAviso.Location = New System.Drawing.Point(463, 67)
        Me.chkAviso.Name = "chkAviso"
        Me.chkAviso.Size = New System.Drawing.Size(52, 17)
        Me.chkAviso.TabIndex = 51
        Me.chkAviso.Text = "Aviso"
        Me.chkAviso.UseVisualStyleBackColor = True
        '
        'chkExpediente
        '
        Me.chkExpediente.AutoSize = True
        Me.chkExpediente.Checked = True
        Me.chkExpediente.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkExpediente.Location = New System.Drawing.Point(102, 67)
        Me.chkExpediente.Name = "chkExpediente"
        Me.chkExpediente.Size = New System.Drawing.Size(79, 17)
        Me.chkExpediente.TabIndex = 48
        Me.chkExpediente.Text = "Expediente"
        Me.chkExpediente.UseVisualStyleBackColor = True
        '
        'chkProcAdm
        '
        Me.chkProcAdm.AutoSize = True
        Me.chkProcAdm.Location = New System.Drawing.Point(187, 67)
        Me.chkProcAdm.Name = "chkProcAdm"
        Me.chkProcAdm.Size = New System.Drawing.Size(138, 17)
        Me.chkProcAdm.TabIndex = 49
        Me.chkProcAdm.Text = "Processo Administrativo"
        Me.chkProcAdm.UseVisualStyleBackColor = True
        '
        'chkJuizoAdm
        '
        Me.chkJuizoAdm.AutoSize = True
        Me.chkJuizoAdm.Location = New System.Drawing.Point(331, 67)
        Me.chkJuizoAdm.Name = "chkJuizoAdm"
        Me.chkJuizoAdm.Size = New System.Drawing.Size(126, 17)
        Me.chkJuizoAdm.TabIndex = 50
        Me.chkJuizoAdm.Text = "Juízo Admissibilidade"
        Me.chkJuizoAdm.UseVisualStyleBackColor = True
        '
        'chkFiscalizacao
        '
        Me.chkFiscalizacao.AutoSize = True
        Me.chkFiscalizacao.Checked = True
        Me.chkFiscalizacao.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFiscalizacao.Location = New System.Drawing.Point(12, 67)
        Me.chkFiscalizacao.Name = "chkFiscalizacao"
        Me.chkFiscalizacao.Size = New System.Drawing.Size(84, 17)
        Me.chkFiscalizacao.TabIndex = 47
        Me.chkFiscalizacao.Text = "Fiscalização"
        Me.chkFiscalizacao.UseVisualStyleBackColor = True
        '
        'btnProcuraCreden
        '
        Me.btnProcuraCreden.Location = New System.Drawing.Point(419, 41)
        Me.btnProcuraCreden.Name = "btnProcuraCreden"
        Me.btnProcuraCreden.Size = New System.Drawing.Size(29, 20)
        Me.btnProcuraCreden.TabIndex = 46
        Me.btnProcuraCreden.Text = "..."
        Me.btnProcuraCreden.UseVisualStyleBackColor = True
        '
        'prTipoCredenciado
        '
        Me.prTipoCredenciado.BackColor = System.Drawing.Color.Transparent
        Me.prTipoCredenciado.Location = New System.Drawing.Point(12, 13)
        Me.prTipoCredenciado.Name = "prTipoCredenciado"
        Me.prTipoCredenciado.Size = New System.Drawing.Size(367, 22)
        Me.prTipoCredenciado.TabIndex = 52
        '
        'chkIgnoraCancelados
        '
        Me.chkIgnoraCancelados.AutoSize = True
        Me.chkIgnoraCancelados.Location = New System.Drawing.Point(521, 67)
        Me.chkIgnoraCancelados.Name = "chkIgnoraCancelados"
        Me.chkIgnoraCancelados.Size = New System.Drawing.Size(118, 17)
        Me.chkIgnoraCancelados.TabIndex = 58
        Me.chkIgnoraCancelados.Text = "Ignorar Cancelados"
        Me.chkIgnoraCancelados.UseVisualStyleBackColor = True
        '
        'frmConsultaHistoricoGeral
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(783, 406)
        Me.Controls.Add(Me.prListaHistorico)
        Me.MinimumSize = New System.Drawing.Size(676, 264)
        Me.Name = "frmConsultaHistoricoGeral"
        Me.Text = "Consulta Histórico"
        Me.prListaHistorico.ResumeLayout(False)
        Me.prListaHistorico.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents prListaHistorico As PRD1LibNET.prLista
    Friend WithEvents btnProcuraCreden As PRD1LibNET.prButton
    Friend WithEvents prCredenciado As PRD1LibNET.prTextBox
    Friend WithEvents chkProcAdm As System.Windows.Forms.CheckBox
    Friend WithEvents chkExpediente As System.Windows.Forms.CheckBox
    Friend WithEvents chkFiscalizacao As System.Windows.Forms.CheckBox
    Friend WithEvents chkJuizoAdm As System.Windows.Forms.CheckBox
    Friend WithEvents chkAviso As System.Windows.Forms.CheckBox
    Friend WithEvents prTipoCredenciado As PRCAFLIB.prTipoCredenciado
    Friend WithEvents chkIgnoraCancelados As System.Windows.Forms.CheckBox
End Class
