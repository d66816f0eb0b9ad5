' Consulta Processo Administrativo (frmProcAdmConsultaTpCreden).
Public Class ProcessoAdmTestes
    Inherits TesteTela

    ''' <summary>
    ''' Each test opens its own administrative process screen.
    ''' </summary>
    Private ReadOnly frmTela As Form = Abre("mnuConProcAdm")

    ''' <summary>
    ''' EscolheItem works late-bound on Items and SelectedItem, so a plain Control serves both the
    ''' prCombo and the ComboBox names. Localiza then runs the search and requires that no warning
    ''' was written.
    ''' </summary>
    Private Sub Localiza(ByVal sCombo As String, ByVal sItem As String)
        EscolheItem(Controle(Of Control)(frmTela, sCombo), sItem)
        Assert.Empty(Clica(frmTela, "Localizar"))
    End Sub

    <Fact>
    Public Sub Localizar_PorTipo_ListaPaginasDe50ComNumeroPortariaEDatas()
        Localiza("cboTipoCredenciado", "CFC")
        Assert.Equal(50, Grade(frmTela).Rows.Count)
        ' Row 0 is an open process, so its last date cell is blank. Row 3, a Julgado one, has both
        ' dates.
        Assert.Equal({"2023/000100", "1001 - Autoescola Central", "Porto Alegre", "Aberto", "2023/0037", "01/02/2023", ""}, Linha(frmTela, 0))
        Assert.Equal({"2023/000103", "1001 - Autoescola Central", "Porto Alegre", "Julgado", "2023/2048", "19/02/2023", "31/03/2023"}, Linha(frmTela, 3))
        Assert.Equal({"2023/0005", "2023/0123"}, {Linha(frmTela, 1)(4), Linha(frmTela, 2)(4)})
        Assert.True(Botao(frmTela, "Mais").Enabled)

        Assert.Empty(Clica(frmTela, "Mais"))
        ' Mais appends the remaining 5 rows to the first 50, making 55.
        Assert.Equal(55, Grade(frmTela).Rows.Count)
        Assert.Equal({"2024/000156", "Diversos", "Porto Alegre"}, Linha(frmTela, 52).Take(3))
        ' "Diversos" can stand in the credenciado cell, and in the municipality cell too, as in
        ' row 53.
        Assert.Equal({"2024/000157", "Diversos", "Diversos"}, Linha(frmTela, 53).Take(3))
        Assert.Equal({"2024/000158", "Diversos", "Porto Alegre"}, Linha(frmTela, 54).Take(3))
        Assert.False(Botao(frmTela, "Mais").Enabled)
    End Sub

    <Fact>
    Public Sub Localizar_PorCredenciadoMunicipioOuSituacao_Estreita()
        Clica(frmTela, "...", Escolhe("Clínica Vida"))
        ' Passing "" picks the blank situation, so the chosen credenciado is the only criterion. A
        ' "Diversos" row is listed along with the credenciado's own row.
        Localiza("cboSituacao", "")
        Assert.Equal({"3001 - Clínica Vida", "Diversos"}, Coluna(frmTela, "Credenciado"))
        Assert.Equal({"Porto Alegre", "Porto Alegre"}, Coluna(frmTela, "Municipio"))

        Clica(frmTela, "...", Escolhe("Pedro"))
        Localiza("cboSituacao", "")
        Assert.Equal({"Pedro Alves", "Diversos"}, Coluna(frmTela, "Credenciado"))
        Assert.Equal({"Porto Alegre", "Porto Alegre"}, Coluna(frmTela, "Municipio"))

        Clica(frmTela, "...", Escolhe("CRVA Santa Maria"))
        Localiza("cboSituacao", "")
        Assert.Equal({"2024/000160", "Diversos", "Santa Maria"}, Linha(frmTela, 0).Take(3))

        ' Clearing the text removes the credenciado criterion, leaving only the municipality.
        Controle(Of prTextBox)(frmTela, "txtCredenciado").Text = ""
        Localiza("cmbMunicipio", "Canoas")
        Assert.Equal({"2001 - CRVA Canoas", "Diversos"}, Coluna(frmTela, "Credenciado"))
        Assert.Equal({"Canoas", "Diversos"}, Coluna(frmTela, "Municipio"))

        EscolheItem(Controle(Of ComboBox)(frmTela, "cmbMunicipio"), "")
        ' With every criterion blank again, the screen warns instead of searching.
        Assert.Equal({"Aviso: É obrigatório informar no mínimo um critério de pesquisa."}, Clica(frmTela, "Localizar"))
        ' The situation alone is a valid criterion and lists 12 Julgado processes.
        Localiza("cboSituacao", "Julgado")
        Assert.Equal(12, Grade(frmTela).Rows.Count)
        Assert.All(Coluna(frmTela, "Situacao"), Sub(sSituacao) Assert.Equal("Julgado", sSituacao))
        EscolheItem(Controle(Of prCombo)(frmTela, "cboTipoCredenciado"), "FPT")
        Assert.Equal({"Aviso: Nenhum registro encontrado."}, Clica(frmTela, "Localizar"))
    End Sub

    <Fact>
    Public Sub Detalhes_ComLinhasEPermissao_AbrePRACAFPROCADM()
        Localiza("cboTipoCredenciado", "CFC")
        ' Detalhes is enabled as soon as the list has rows, even before a row is selected.
        Assert.True(Botao(frmTela, "Detalhes...").Enabled)
        Seleciona(frmTela, 0)
        ' The module receives the process number as shown in the grid.
        Assert.Equal({"Aviso: PRACAFPROCADM: detalhes do processo 2023/000100"}, Clica(frmTela, "Detalhes..."))
        CGeralPRA.AutoModulos.Remove("PRACAFPROCADM")
        Assert.Equal({"Aviso: Automódulo PRACAFprocadm não carregado."}, Clica(frmTela, "Detalhes..."))
        EscolheItem(Controle(Of prCombo)(frmTela, "cboTipoCredenciado"), "FPT")
        EscolheItem(Controle(Of prCombo)(frmTela, "cboSituacao"), "Aberto")
        Assert.Equal({"Aviso: Nenhum registro encontrado."}, Clica(frmTela, "Localizar"))
        ' An empty result disables Detalhes again.
        Assert.False(Botao(frmTela, "Detalhes...").Enabled)

        ' The new logon comes before the screen is opened. With only this grant the list still
        ' fills, but Detalhes stays disabled.
        Logon({"CAF/CONS-PROC-ADM/HAB"})
        Dim frmSemPermissao As Form = Abre("mnuConProcAdm")
        EscolheItem(Controle(Of prCombo)(frmSemPermissao, "cboTipoCredenciado"), "CFC")
        Clica(frmSemPermissao, "Localizar")
        Assert.Equal(50, Grade(frmSemPermissao).Rows.Count)
        Assert.False(Botao(frmSemPermissao, "Detalhes...").Enabled)
    End Sub

End Class
