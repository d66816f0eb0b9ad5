' The host enables the module's menus and opens the form of each menu.
Public Class GeralTestes
    Inherits TesteTela

    ''' <summary>
    ''' Habilitados keeps this order, so comparing its result with the whole array means all three
    ''' menus are enabled.
    ''' </summary>
    Private ReadOnly asMenus() As String = {"mnuConHistFiscalizacao", "mnuConProcAdm", "mnuConsultaGeral"}

    Private Function Habilitados(ByVal oGeralMenu As PRACAFCON.Geral) As String()
        Return asMenus.Where(Function(sMenu) oGeralMenu.HabilitarItemMenu(sMenu)).ToArray()
    End Function

    <Fact>
    Public Sub HabilitarItemMenu_SegueLogonEPermissoes()
        ' Without a logon no menu is enabled. A logon with an empty grant list enables none
        ' either, while the sample operator's own grants enable all three.
        Assert.Empty(Habilitados(New PRACAFCON.Geral))
        Assert.Empty(Habilitados(Logon({})))
        Assert.Equal(asMenus, Habilitados(Logon()))
        Assert.False(Logon().HabilitarItemMenu("mnuOutro"))
        ' Under CONSHIST and CONS-PROC-ADM, each of the suffixes HAB, CRD and VEI enables exactly
        ' one menu. HIST-CREDEN with these suffixes enables nothing.
        For Each sFuncao As String In {"HAB", "CRD", "VEI"}
            Assert.Equal({"mnuConHistFiscalizacao"}, Habilitados(Logon({"CAF/CONSHIST/" & sFuncao})))
            Assert.Equal({"mnuConProcAdm"}, Habilitados(Logon({"CAF/CONS-PROC-ADM/" & sFuncao})))
            Assert.Empty(Habilitados(Logon({"CAF/HIST-CREDEN/" & sFuncao})))
        Next
        ' Only the L suffix enables the general history menu.
        Assert.Equal({"mnuConsultaGeral"}, Habilitados(Logon({"CAF/HIST-CREDEN/L"})))
        ' A wrong suffix for a screen, or a prefix other than CAF, enables nothing.
        Assert.Empty(Habilitados(Logon({"CAF/CONSHIST/L", "CAF/CONS-PROC-ADM/C", "XYZ/CONSHIST/HAB"})))
    End Sub

    <Fact>
    Public Sub MenuClicado_AbreCadaFormularioComOsCombosPreenchidos()
        ' An unknown menu name returns Nothing rather than a form.
        Assert.Null(oGeral.MenuClicado("mnuOutro"))

        Dim frmFiscalizacao As Form = Abre("mnuConHistFiscalizacao")
        Assert.IsType(Of PRACAFCON.frmConsultaHistoricoCredenciados)(frmFiscalizacao)
        ' Both combos begin with a blank item, which EscolheItem picks when given "".
        Assert.Equal({"", "CFC", "CRVA", "CRD", "Despachante", "FPT"}, Controle(Of prCombo)(frmFiscalizacao, "cboTipoCredenciado").Items.Cast(Of Object).Select(Function(o) o.ToString))
        Assert.Equal({"", "Canoas", "Caxias do Sul", "Gravataí", "Pelotas", "Porto Alegre", "Santa Maria"},
                     Controle(Of ComboBox)(frmFiscalizacao, "cmbMunicipio").Items.Cast(Of Object).Select(Function(o) o.ToString))
        Dim asBotoes As IEnumerable(Of String) = Todos(frmFiscalizacao).OfType(Of Button).Select(Function(b) b.Text)
        ' Both sides are sorted, so only the set of button texts matters, not their layout order.
        Assert.Equal({"Localizar", "Histórico", "Formulários", "Fechar", "Ajuda", "Mais", "..."}.OrderBy(Function(s) s), asBotoes.OrderBy(Function(s) s))
        Assert.Equal(17, Grade(frmFiscalizacao).Columns.Count)

        Dim frmProcesso As Form = Abre("mnuConProcAdm")
        Assert.IsType(Of PRACAFCON.frmProcAdmConsultaTpCreden)(frmProcesso)
        Assert.Equal(6, Controle(Of prCombo)(frmProcesso, "cboTipoCredenciado").Items.Count)
        Assert.Equal(7, Controle(Of ComboBox)(frmProcesso, "cmbMunicipio").Items.Count)
        ' Each situation item carries its text and a code after "|". EscolheItem compares only the
        ' part before "|", so the tests pass plain texts such as "Julgado".
        Assert.Equal({"", "Aberto|1", "Aguardando Defesa|3", "Arquivado|5", "Em Instrução|2", "Julgado|4"}, Controle(Of prCombo)(frmProcesso, "cboSituacao").Items.Cast(Of Object))
        ' The action buttons start disabled, before any search has listed rows.
        Assert.False(Botao(frmProcesso, "Detalhes...").Enabled)

        Dim frmHistorico As Form = Abre("mnuConsultaGeral")
        Assert.IsType(Of PRACAFCON.frmConsultaHistoricoGeral)(frmHistorico)
        Assert.Equal(6, Controle(Of PRCAFLIB.prTipoCredenciado)(frmHistorico, "prTipoCredenciado").cmbTipoCredenciado.Items.Count)
        Assert.False(Botao(frmHistorico, "Critério Reincidente").Enabled)
    End Sub

End Class
