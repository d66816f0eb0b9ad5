' Consulta Histórico Geral (frmConsultaHistoricoGeral), Critério Reincidente
' (frmReincidente) and its report.
Public Class HistoricoGeralTestes
    Inherits TesteTela

    ''' <summary>
    ''' Each test opens its own general history screen.
    ''' </summary>
    Private ReadOnly frmTela As Form = Abre("mnuConsultaGeral")

    Private Sub Marca(ByVal sCaixa As String, ByVal bMarcada As Boolean)
        Controle(Of CheckBox)(frmTela, sCaixa).Checked = bMarcada
    End Sub

    ''' <summary>
    ''' This keeps the first word of each tipo cell and removes repeats in order of first
    ''' appearance. For example, "Fiscalização Programada" and a later "Fiscalização ..." row both
    ''' yield a single "Fiscalização".
    ''' </summary>
    Private Function Tipos() As String()
        Return Coluna(frmTela, "tipo").Select(Function(sTipo) sTipo.Split(" "c)(0)).Distinct().ToArray()
    End Function

    ''' <summary>
    ''' The credenciado is chosen through the search window. The Localizar click must then write no
    ''' warning.
    ''' </summary>
    Private Sub LocalizaCredenciado(ByVal sNome As String)
        Clica(frmTela, "...", Escolhe(sNome))
        Assert.Empty(Clica(frmTela, "Localizar"))
    End Sub

    <Fact>
    Public Sub Localizar_FiltraTiposCredenciadoECancelados()
        LocalizaCredenciado("Autoescola Central")
        ' With the default check boxes, only the Fiscalização and Expediente kinds are listed, 17
        ' rows in all.
        Assert.Equal(17, Grade(frmTela).Rows.Count)
        Assert.Equal({"Fiscalização", "Expediente"}, Tipos())
        Assert.All(Coluna(frmTela, "credenciado"), Sub(s) Assert.Equal("1001 - Autoescola Central", s))
        ' Row 0 has ten cells. The three Sim/Não cells and the blank last cell are checked in
        ' column order.
        Assert.Equal({"Fiscalização Programada", "2023/000001", "1001 - Autoescola Central", "Concluída", "16/01/2023", "18/01/2023", "Não", "Sim", "Não", ""},
                     Linha(frmTela, 0))
        ' Row 15 points back, in fiscOrigem, to the fiscalization of row 0.
        Assert.Equal("2023/000001", Coluna(frmTela, "fiscOrigem")(15))
        Assert.True(Botao(frmTela, "Critério Reincidente").Enabled)

        ' Checking these three boxes adds their kinds after the existing ones, in the order
        ' Processo, Juízo, Aviso.
        Marca("chkProcAdm", True)
        Marca("chkJuizoAdm", True)
        Marca("chkAviso", True)
        Clica(frmTela, "Localizar")
        Assert.Equal({"Fiscalização", "Expediente", "Processo", "Juízo", "Aviso"}, Tipos())
        ' With the first two kinds turned off and cancelled records ignored, exactly three rows
        ' remain, one for each added kind.
        Marca("chkFiscalizacao", False)
        Marca("chkExpediente", False)
        Marca("chkIgnoraCancelados", True)
        Clica(frmTela, "Localizar")
        Assert.Equal({"Processo Administrativo", "Juízo de Admissibilidade", "Aviso"}, Coluna(frmTela, "tipo"))

        ' Clearing the text directly, without the search window, leaves the type inside
        ' prTipoCredenciado as the only criterion.
        Controle(Of prTextBox)(frmTela, "prCredenciado").Text = ""
        Marca("chkFiscalizacao", True)
        Marca("chkIgnoraCancelados", False)
        EscolheItem(Controle(Of PRCAFLIB.prTipoCredenciado)(frmTela, "prTipoCredenciado").cmbTipoCredenciado, "Despachante")
        Clica(frmTela, "Localizar")
        Assert.Equal({"Pedro Alves", "Pedro Alves", "Pedro Alves"}, Coluna(frmTela, "credenciado"))

        EscolheItem(Controle(Of PRCAFLIB.prTipoCredenciado)(frmTela, "prTipoCredenciado").cmbTipoCredenciado, "FPT")
        ' An empty result warns, empties the grid and disables both buttons that need a row.
        Assert.Equal({"Aviso: Nenhum registro encontrado!"}, Clica(frmTela, "Localizar"))
        Assert.Equal(0, Grade(frmTela).Rows.Count)
        Assert.False(Botao(frmTela, "Detalhes...").Enabled)
        Assert.False(Botao(frmTela, "Critério Reincidente").Enabled)
    End Sub

    <Fact>
    Public Sub Detalhes_AbreAJanelaOuOModuloDeCadaTipo()
        Marca("chkProcAdm", True)
        Marca("chkJuizoAdm", True)
        Marca("chkAviso", True)
        LocalizaCredenciado("Autoescola Central")
        ' IndexOf finds the first row whose full tipo text matches, and that row is selected
        ' before Detalhes is clicked. A missing type would give -1, and Seleciona would then fail.
        Dim DetalhesDe As Func(Of String, List(Of String)) = Function(sTipo)
                                                                 Seleciona(frmTela, Coluna(frmTela, "tipo").IndexOf(sTipo))
                                                                 Return Clica(frmTela, "Detalhes...")
                                                             End Function
        ' A fiscalization row opens the history window itself, non-modally, and writes no message.
        Assert.Empty(DetalhesDe("Fiscalização Programada"))
        Dim frmHistorico As Form = Application.OpenForms.OfType(Of PRACAFCON.frmHistoricoCredenciado).Single()
        Assert.Contains("Sala de aula adequada: Não Conforme - Destino: Notificação", Controle(Of Label)(frmHistorico, "lblDados").Text)
        ' Each of the other kinds is passed to its own auto-module together with its record
        ' number.
        Assert.Equal({"Aviso: PRACAFEXP: expediente nº 8101 (modo D)"}, DetalhesDe("Expediente"))
        Assert.Equal({"Aviso: PRACAFPROCADM: detalhes do processo nº 9100"}, DetalhesDe("Processo Administrativo"))
        Assert.Equal({"Aviso: PRACAFJUIZOADM: juízo de admissibilidade nº 7012"}, DetalhesDe("Juízo de Admissibilidade"))
        ' An Aviso row opens nothing and writes nothing.
        Assert.Empty(DetalhesDe("Aviso"))

        ' With every auto-module removed, each kind warns and names the module it needs.
        CGeralPRA.AutoModulos.Clear()
        Assert.Equal({"Aviso: Automódulo PRACAFEXP não carregado."}, DetalhesDe("Expediente"))
        Assert.Equal({"Aviso: Automódulo PRACAFPROCADM não carregado."}, DetalhesDe("Processo Administrativo"))
        Assert.Equal({"Aviso: Automódulo PRACAFJUIZOADM não carregado."}, DetalhesDe("Juízo de Admissibilidade"))
    End Sub

    <Fact>
    Public Sub CriterioReincidente_MostraOsCriteriosQueSeRepetem()
        LocalizaCredenciado("Autoescola Central")
        Seleciona(frmTela, 3)
        Assert.Empty(Clica(frmTela, "Critério Reincidente"))
        Dim frmReinc As Form = Application.OpenForms.OfType(Of PRACAFCON.frmReincidente).Single()
        Assert.Equal("Critérios Reincidentes do Credenciado 1001 - Autoescola Central", frmReinc.Text)
        Dim oGrupos As GroupBox() = frmReinc.Controls.OfType(Of GroupBox).ToArray()
        ' Each repeated criterion gets its own GroupBox. The group's first control holds the
        ' criterion's heading.
        Assert.Equal({"Instalações - Sala de aula adequada", "Documentação - Alvará vigente"}, oGrupos.Select(Function(g) g.Controls(0).Text))
        ' The "Código: " lines in a group count how often the criterion repeats: 3 for the first
        ' group and 2 for the second.
        Assert.Equal({3, 2}, oGrupos.Select(Function(g) g.Controls.Cast(Of Control).Count(Function(c) c.Text.StartsWith("Código: "))))
        ' The window is closed here so that the next Single() finds only the window opened for
        ' Pedro.
        frmReinc.Close()

        LocalizaCredenciado("Pedro")
        Seleciona(frmTela, 0)
        Clica(frmTela, "Critério Reincidente")
        Assert.Equal({"Documentação - Registro de alunos"}, Application.OpenForms.OfType(Of PRACAFCON.frmReincidente).Single().Controls.OfType(Of GroupBox).Select(Function(g) g.Controls(0).Text))

        LocalizaCredenciado("CRVA Canoas")
        Seleciona(frmTela, 0)
        ' With no repeated criterion, a warning is written and no window opens.
        Assert.Equal({"Aviso: Nenhum critério reincidente encontrado"}, Clica(frmTela, "Critério Reincidente"))
    End Sub

    <Fact>
    Public Sub ImprimirRelatorio_EntregaCriteriosFiscalizacoesEDadosDoLogon()
        LocalizaCredenciado("Autoescola Central")
        Seleciona(frmTela, 0)
        Clica(frmTela, "Critério Reincidente")
        Dim frmReinc As Form = Application.OpenForms.OfType(Of PRACAFCON.frmReincidente).Single()
        ' The report window's text box starts with the report file name. The following lines hold
        ' the formula fields as "name: value": the credenciado, then the logged client, operator
        ' and municipality.
        Assert.Empty(Clica(frmReinc, "Imprimir Relatório"))
        Dim frmRelatorio As Form = Application.OpenForms.OfType(Of PRD1LibRpt.frmShowRelatorio).Single()
        Assert.Equal({"Relatório: CAFRelReincidente.rpt", "CREDENCIADO: 1001 - Autoescola Central", "CLIENTE_LOGADO: 1 - DETRAN/RS Sede",
                      "OPERADOR_LOGADO: joao.silva", "MUNICIPIO_LOGADO: Porto Alegre"}, Controle(Of TextBox)(frmRelatorio, "txtFormulas").Lines)
        ' The grid's DataSource is the report's first table. Each criterion contributes one
        ' heading row (Campo1 only) plus one row per occurrence (Campo2 to Campo7). That gives 1 +
        ' 3 + 1 + 2 = 7 rows, so the second heading sits at index 4.
        Dim oLinhas = CType(Grade(frmRelatorio).DataSource, IEnumerable).Cast(Of PRACAFCON.RelProcessosED).ToList()
        Assert.Equal(7, oLinhas.Count)
        Assert.Equal({"Instalações - Sala de aula adequada", ""}, {oLinhas(0).Campo1, oLinhas(0).Campo2})
        Assert.Equal({"", "Código: 2023/000001", "Data Abertura: 16/01/2023", "Tipo: Programada", "Destino: Notificação", "Avaliação: Não Conforme", "Descrição: Iluminação insuficiente"},
                     {oLinhas(1).Campo1, oLinhas(1).Campo2, oLinhas(1).Campo3, oLinhas(1).Campo4, oLinhas(1).Campo5, oLinhas(1).Campo6, oLinhas(1).Campo7})
        Assert.Equal("Documentação - Alvará vigente", oLinhas(4).Campo1)

        ' Fechar must close the reincidente window.
        Clica(frmReinc, "Fechar")
        Assert.Empty(Application.OpenForms.OfType(Of PRACAFCON.frmReincidente))
    End Sub

End Class
