' Consulta Histórico de Fiscalização (frmConsultaHistoricoCredenciados).
Public Class FiscalizacaoTestes
    Inherits TesteTela

    ''' <summary>
    ''' xUnit makes a new instance for each test, and VB runs this initializer after the base
    ''' constructor, so the screen opens after the logon and the auto-module registration. Abre
    ''' opens it through MenuClicado and ShowForm while the modal-closing timer runs.
    ''' </summary>
    Private ReadOnly frmTela As Form = Abre("mnuConHistFiscalizacao")

    ''' <summary>
    ''' Choosing CFC is enough as a criterion. Assert.Empty on the captured Trace messages checks
    ''' that Localizar wrote no warning, so the callers' later assertions run against a filled list.
    ''' </summary>
    Private Sub LocalizaCFC()
        EscolheItem(Controle(Of prCombo)(frmTela, "cboTipoCredenciado"), "CFC")
        Assert.Empty(Clica(frmTela, "Localizar"))
    End Sub

    <Fact>
    Public Sub Localizar_PorTipo_ListaPaginasDe50ComAsColunasPreenchidas()
        LocalizaCFC()
        ' Only the first page of 50 rows is listed, although the CFC search has 52 results in all.
        Assert.Equal(50, Grade(frmTela).Rows.Count)
        Dim asLinha() As String = Linha(frmTela, 0)
        ' Take(9) compares the first nine cells of row 0 in column order. The credenciado cell
        ' joins the code and the name as "1001 - Autoescola Central".
        Assert.Equal({"2023/000001", "1001 - Autoescola Central", "16/01/2023", "Porto Alegre", "Equipe Serra", "Porto Alegre - 1",
                      "Concluída", "Programada", "5001"}, asLinha.Take(9))
        ' Cells 9 and 10 are only checked to be non-empty, so their exact text is not pinned.
        Assert.NotEqual("", asLinha(9))
        Assert.NotEqual("", asLinha(10))
        ' Skip(11) holds the last six cells, and 9 + 2 + 6 = 17 cells in the row. This matches the
        ' 17 grid columns that GeralTestes checks.
        Assert.Equal({"18/01/2023", "", "2", "", "1", "6"}, asLinha.Skip(11))
        ' Rows 1 and 7 are both Cancelada but differ in cell 12, so that column is checked for
        ' both of its texts.
        Assert.Equal({"Cancelada", "On-Line"}, {Linha(frmTela, 1)(6), Linha(frmTela, 1)(12)})
        Assert.Equal({"Cancelada", "Off-Line"}, {Linha(frmTela, 7)(6), Linha(frmTela, 7)(12)})
        ' The index form of Where picks cells 4, 7, 13 and 14 of row 2, whose type is the
        ' Expediente one.
        Assert.Equal({"Equipe Metropolitana", "Por Expediente - Denúncia", "1", "0"}, Linha(frmTela, 2).Where(Function(s, i) {4, 7, 13, 14}.Contains(i)))
        ' Cell 4 can hold a person's name as well as a team name.
        Assert.Equal("Ana Souza", Linha(frmTela, 5)(4))
        Assert.True(Botao(frmTela, "Mais").Enabled)

        ' Mais appends the next page instead of replacing the list: 50 + 2 = 52 rows. Because the
        ' last page came back shorter, Mais is then disabled and the counter label shows the total
        ' of 52.
        Assert.Empty(Clica(frmTela, "Mais"))
        Assert.Equal(52, Grade(frmTela).Rows.Count)
        ' Index 51 is the last row. Its internal number is read from the prLista item rather than
        ' from the grid's cells.
        Assert.Equal(5052L, Controle(Of prLista)(frmTela, "prListaFiscalizacao").ItemED(51).nroIntFiscalizacao)
        Assert.Equal("2024/000051", Linha(frmTela, 50)(0))
        Assert.False(Botao(frmTela, "Mais").Enabled)
        Assert.Contains(Todos(frmTela).OfType(Of Label), Function(lbl) lbl.Text = "52 itens listados")
    End Sub

    <Fact>
    Public Sub Localizar_PorCredenciadoOuMunicipio_ListaSoOsDeles()
        Dim txtCredenciado As prTextBox = Controle(Of prTextBox)(frmTela, "txtCredenciado")
        ' The "..." button opens the credenciado search as a modal window, and Escolhe answers it.
        ' Typing the lowercase "pedro" still puts "Pedro Alves" in the text box.
        Clica(frmTela, "...", Escolhe("pedro"))
        Assert.Equal("Pedro Alves", txtCredenciado.Text)
        Clica(frmTela, "Localizar")
        ' This credenciado is shown without the "code - name" form that the CFC rows use.
        Assert.Equal({"Pedro Alves", "Pedro Alves", "Pedro Alves"}, Coluna(frmTela, "credenciado"))
        Assert.Equal("Porto Alegre - 1", Coluna(frmTela, "regiao")(0))

        Clica(frmTela, "...", Escolhe("Pátio Litoral"))
        Assert.Empty(Clica(frmTela, "Localizar"))
        ' For this credenciado the municipality and region cells come out blank.
        Assert.Equal({"4002 - Pátio Litoral", "", ""}, {Coluna(frmTela, "credenciado")(0), Coluna(frmTela, "municipio")(0), Coluna(frmTela, "regiao")(0)})

        ' With no responder, Executa simply closes the search window. The test expects that to
        ' clear both the text and the Tag of the choice made earlier.
        Clica(frmTela, "...")
        Assert.Equal("", txtCredenciado.Text)
        Assert.Null(txtCredenciado.Tag)

        ' The credenciado was just cleared, so the municipality is the only criterion here.
        EscolheItem(Controle(Of ComboBox)(frmTela, "cmbMunicipio"), "Pelotas")
        Clica(frmTela, "Localizar")
        Assert.Equal(14, Grade(frmTela).Rows.Count)
        Assert.All(Coluna(frmTela, "municipio"), Sub(sMunicipio) Assert.Equal("Pelotas", sMunicipio))

        Dim iListados As Integer
        EscolheItem(Controle(Of prCombo)(frmTela, "cboTipoCredenciado"), "Despachante")
        ' The responder only counts the listed credenciados and closes the window. It shows that
        ' the type chosen beforehand narrows the search to 3 entries.
        Clica(frmTela, "...", Sub(frmPesquisa)
                                  iListados = Controle(Of ListView)(frmPesquisa, "lvwCredenciados").Items.Count
                                  frmPesquisa.Close()
                              End Sub)
        Assert.Equal(3, iListados)
    End Sub

    <Fact>
    Public Sub Localizar_SemCriterioOuSemResultado_Avisa()
        ' With no criterion at all, the screen writes a single warning to Trace and runs no
        ' search.
        Assert.Equal({"Aviso: É obrigatório informar no mínimo um critério de pesquisa."}, Clica(frmTela, "Localizar"))
        EscolheItem(Controle(Of prCombo)(frmTela, "cboTipoCredenciado"), "FPT")
        EscolheItem(Controle(Of ComboBox)(frmTela, "cmbMunicipio"), "Pelotas")
        ' The warning replaces any list, and Mais stays disabled.
        Assert.Equal({"Aviso: Não foram encontrados resultados"}, Clica(frmTela, "Localizar"))
        Assert.False(Botao(frmTela, "Mais").Enabled)
    End Sub

    <Fact>
    Public Sub Historico_AbreAJanelaDaFiscalizacaoSelecionada()
        LocalizaCFC()
        ' Histórico stays disabled until a row is selected. Seleciona sets CurrentCell and
        ' Selected the way a mouse click would.
        Assert.False(Botao(frmTela, "Histórico").Enabled)
        Seleciona(frmTela, 2)
        Assert.True(Botao(frmTela, "Histórico").Enabled)
        Assert.Empty(Clica(frmTela, "Histórico"))
        ' The timer in Executa closes every modal window. Finding this window afterwards shows
        ' that it opens non-modally, here for the fiscalization of row 2.
        Dim frmHistorico As Form = Application.OpenForms.OfType(Of PRACAFCON.frmHistoricoCredenciado).Single()
        Assert.Contains("Fiscalização: 2023/000003 (nº 5003)", Controle(Of Label)(frmHistorico, "lblDados").Text)
    End Sub

    <Fact>
    Public Sub Formularios_SoNasSituacoes3e6ComPermissao_AbrePRACAF()
        LocalizaCFC()
        Seleciona(frmTela, 2)
        ' Row 2 keeps Formulários disabled, while rows 0 and 5 enable it.
        Assert.False(Botao(frmTela, "Formulários").Enabled)
        Seleciona(frmTela, 0)
        Assert.True(Botao(frmTela, "Formulários").Enabled)
        ' The PRACAF auto-module registered by the base constructor reports the internal number
        ' 5001 of row 0.
        Assert.Equal({"Aviso: PRACAF: formulários da fiscalização nº 5001"}, Clica(frmTela, "Formulários"))
        Seleciona(frmTela, 5)
        Assert.True(Botao(frmTela, "Formulários").Enabled)

        ' Removing the module's entry makes the click warn instead of calling it.
        CGeralPRA.AutoModulos.Remove("PRACAF")
        Assert.Equal({"Aviso: Automódulo PRACAF não carregado."}, Clica(frmTela, "Formulários"))

        ' The Geral returned by Logon is discarded. The open screen still reads the reduced grant
        ' once row 0 is selected again, and that grant alone keeps Formulários disabled.
        Logon({"CAF/CONSHIST/HAB"})
        Seleciona(frmTela, 0)
        Assert.False(Botao(frmTela, "Formulários").Enabled)
    End Sub

End Class
