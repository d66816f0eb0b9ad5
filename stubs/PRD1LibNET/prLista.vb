' Stand-in of PRD1LibNET's list control (the host shell's library, not to be had): the criteria
' area at the top, a grid of the designer's columns, the side buttons, the footer button and a
' status line that counts the rows. Also its column (ColunaED) and menu item (CItemMenu).
Namespace PRD1LibNET

    Public Class prLista
        Inherits UserControl

        Public Event BotaoLocalizarEnvia()
        Public Event MenuClick(ByRef texto As String)
        Public Event HabilitaItensMenuLista()

        Public ReadOnly Property Colunas As New List(Of ColunaED)
        Public ReadOnly Property ColecaoMenusPersonalizados As New List(Of CItemMenu)
        Public Property AlturaCriterio As Integer
        Public Property ContadorSingular As String = "item listado"
        Public Property ContadorPlural As String = "itens listados"
        Public Property BotaoLocalizarText As String = "Localizar"
        Public Property BotaoDetalhesTitulo As String = "Detalhes..."
        Public Property BotaoDetalhesVisible As Boolean
        Public Property BotoesFecharAjuda As Boolean

        ' Designer-only settings.
        Public BotaoDetalhesAlturaBotao, BotaoEditarAlturaBotao, BotaoExcluirAlturaBotao, BotaoNovoAlturaBotao As Integer
        Public BarraStatus, BotaoDetalhesGerarBotao, BotaoEditarGerarBotao, BotaoEditarVisible, BotaoExcluirGerarBotao,
            BotaoExcluirVisible, BotaoImprimirEnable, BotaoImprimirVisible, BotaoLimparVisible, BotaoLocalizarDefault,
            BotaoLocalizarEnable, BotaoLocalizarVisible, BotaoMovBaixo, BotaoMovCima, BotaoNovoGerarBotao, BotaoNovoVisible,
            BotaoOkEnabled, BotoesAlinharAoTopoDoGrid, BotoesLaterais, CabecalhoColunasVisivel, CabecalhoMultiLinha,
            CheckBoxes, Dialogo, ExecutaEventoMenuClick, GridLines, LinhaColunaBaseZERO, PermitirExclusaoLinhasPeloUsuario,
            PermitirInclusaoLinhasPeloUsuario, SelecaoDesabilitada, TemCriterios, TotalizacaoAtiva As Boolean
        Public BotaoDetalhesTituloBotao, BotaoDetalhesToolTip, BotaoEditarTitulo, BotaoEditarTituloBotao, BotaoEditarToolTip,
            BotaoExcluirTitulo, BotaoExcluirTituloBotao, BotaoExcluirToolTip, BotaoImprimirText, BotaoNovoTitulo,
            BotaoNovoTituloBotao, BotaoNovoToolTip, BotaoOkTitulo, CabecalhoTituloImpressao, InfoStatus As String
        Public BarraCriteriosInfoMsg, BarraCriteriosSSTab As Object
        Public ListaDragImage As Image
        Public BotoesMovimentoItens As enBotoesMovimentoItens
        Public LaguraBotoesLaterais As enLarguraBotoesLaterais
        Public OrientacaoImpressao As enOrientacaoImpressao

        Private ReadOnly pnlCorpo As New Panel
        Private ReadOnly grdLista As New DataGridView With {.ReadOnly = True, .AllowUserToAddRows = False,
            .AllowUserToDeleteRows = False, .RowHeadersVisible = False, .Dock = DockStyle.Fill,
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False}
        Private ReadOnly pnlBotoes As New FlowLayoutPanel With {.Dock = DockStyle.Right, .Width = 120, .FlowDirection = FlowDirection.TopDown}
        Private ReadOnly pnlRodape As New Panel With {.Dock = DockStyle.Bottom, .Height = 30}
        Private ReadOnly btnRodape As New Button With {.Dock = DockStyle.Left, .Width = 100}
        Private ReadOnly lblStatus As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleLeft}
        Private ReadOnly oDetalhes As New CItemMenu With {.Name = "btnDetalhes", .Nome = "btnDetalhes"}
        Private moTrataBD As PRD1LibC.GDDtrataBD
        Private mbMontada As Boolean

        Public Sub New()
            pnlRodape.Controls.Add(lblStatus)
            pnlRodape.Controls.Add(btnRodape)
            pnlCorpo.Controls.Add(grdLista)
            pnlCorpo.Controls.Add(pnlBotoes)
            pnlCorpo.Controls.Add(pnlRodape)
            Controls.Add(pnlCorpo)
            AddHandler btnRodape.Click, Sub(sender, e) Dispara("btnRodape")
            AddHandler grdLista.SelectionChanged, Sub(sender, e) RaiseEvent HabilitaItensMenuLista()
            AtualizaStatus()
        End Sub

        Public Property BotaoRodapeText As String
            Get
                Return btnRodape.Text
            End Get
            Set(ByVal value As String)
                btnRodape.Text = value
            End Set
        End Property

        Public Property BotaoRodapeEnable As Boolean
            Get
                Return btnRodape.Enabled
            End Get
            Set(ByVal value As Boolean)
                btnRodape.Enabled = value
            End Set
        End Property

        Public Property BotaoRodapeVisible As Boolean
            Get
                Return btnRodape.Visible
            End Get
            Set(ByVal value As Boolean)
                btnRodape.Visible = value
            End Set
        End Property

        Public Property MultiSelect As Boolean
            Get
                Return grdLista.MultiSelect
            End Get
            Set(ByVal value As Boolean)
                grdLista.MultiSelect = value
            End Set
        End Property

        ''' <summary>The entity of the selected row, Nothing when no row is selected.</summary>
        Public Property ItemEDSelecionado As Object
            Get
                Return If(grdLista.SelectedRows.Count > 0, grdLista.SelectedRows(0).Tag, Nothing)
            End Get
            Set(ByVal value As Object)
                If value Is Nothing Then grdLista.ClearSelection()
            End Set
        End Property

        ''' <summary>The entity kept for a zero-based row.</summary>
        Public Property ItemED(ByVal iLinha As Integer) As Object
            Get
                Return grdLista.Rows(iLinha).Tag
            End Get
            Set(ByVal value As Object)
                grdLista.Rows(iLinha).Tag = value
            End Set
        End Property

        ''' <summary>The cell of the column of that Name in a zero-based row.</summary>
        Public Property Item(ByVal sColuna As String, ByVal iLinha As Integer) As String
            Get
                Return CStr(grdLista.Rows(iLinha).Cells(sColuna).Value)
            End Get
            Set(ByVal value As String)
                grdLista.Rows(iLinha).Cells(sColuna).Value = value
            End Set
        End Property

        Public ReadOnly Property ContaItens As Integer
            Get
                Return grdLista.Rows.Count
            End Get
        End Property

        ''' <summary>The built-in "btnDetalhes" or the custom item of that Nome.</summary>
        Public Function ItemMenu(ByVal sNome As String) As CItemMenu
            Monta()
            If sNome = oDetalhes.Nome Then Return oDetalhes
            Return ColecaoMenusPersonalizados.FirstOrDefault(Function(oItem) oItem.Nome = sNome)
        End Function

        Public Sub SetTrataBD(ByVal oTrataBD As PRD1LibC.GDDtrataBD)
            moTrataBD = oTrataBD
        End Sub

        Public Sub LimpaLista()
            Monta()
            grdLista.Rows.Clear()
            AtualizaStatus()
        End Sub

        ''' <summary>
        ''' Appends rows after those already listed: with bEntidades, one row per entity of the
        ''' array, kept as the row's ItemED; otherwise one row per second index of a String(,).
        ''' </summary>
        Public Sub AddElemento(ByVal oElementos As Object, ByVal bEntidades As Boolean)
            Monta()
            If bEntidades Then
                For Each oED As Object In CType(oElementos, IEnumerable)
                    Dim iLinha As Integer = grdLista.Rows.Add(Colunas.Select(Function(oColuna) ValorColuna(oColuna, oED)).ToArray())
                    grdLista.Rows(iLinha).Tag = oED
                Next
            Else
                Dim asValores As String(,) = oElementos
                For iLinha As Integer = 0 To asValores.GetUpperBound(1)
                    Dim iCopia As Integer = iLinha
                    grdLista.Rows.Add(Enumerable.Range(0, asValores.GetLength(0)).Select(Function(iColuna) asValores(iColuna, iCopia)).ToArray())
                Next
            End If
            grdLista.ClearSelection()
            AtualizaStatus()
        End Sub

        Public Sub AjustaColunas()
            grdLista.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
        End Sub

        ''' <summary>
        ''' The entity's property named by DataPropertyName: several quoted names go through the
        ''' parts of Mascara, a domain code shows its description, a date column dd/MM/yyyy.
        ''' </summary>
        Private Function ValorColuna(ByVal oColuna As ColunaED, ByVal oED As Object) As Object
            If String.IsNullOrEmpty(oColuna.DataPropertyName) Then Return Nothing
            If oColuna.DataPropertyName.Contains("'") Then
                Dim asMascaras() As String = System.Text.RegularExpressions.Regex.Split(oColuna.Mascara, "[^0#]+")
                Dim iParte As Integer = -1
                Return System.Text.RegularExpressions.Regex.Replace(oColuna.DataPropertyName, "'(\w+)'",
                    Function(oNome)
                        iParte += 1
                        Return Format(CallByName(oED, oNome.Groups(1).Value, CallType.Get), If(iParte < asMascaras.Length, asMascaras(iParte), ""))
                    End Function)
            End If
            Dim oValor As Object = CallByName(oED, oColuna.DataPropertyName, CallType.Get)
            If oColuna.Tabela_Dominio <> "" AndAlso moTrataBD IsNot Nothing Then Return moTrataBD.DescrDominio(oColuna.Tabela_Dominio, oValor)
            If oColuna.Tag = BaseColunaED.enTypeTag.Data AndAlso TypeOf oValor Is Date Then
                Return If(CDate(oValor) = Date.MinValue, "", CDate(oValor).ToString("dd/MM/yyyy"))
            End If
            Return oValor
        End Function

        Private Sub Dispara(ByVal sNome As String)
            RaiseEvent MenuClick(sNome)
        End Sub

        Private Sub AtualizaStatus()
            lblStatus.Text = ContaItens & " " & If(ContaItens = 1, ContadorSingular, ContadorPlural)
        End Sub

        Protected Overrides Sub ScaleControl(ByVal oFator As SizeF, ByVal eLimites As BoundsSpecified)
            MyBase.ScaleControl(oFator, eLimites)
            AlturaCriterio = CInt(AlturaCriterio * oFator.Height)
        End Sub

        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            If Parent IsNot Nothing Then Monta()
            pnlCorpo.SetBounds(0, AlturaCriterio, Width, Math.Max(0, Height - AlturaCriterio))
        End Sub

        ''' <summary>Builds the grid's columns and the side buttons once the designer has set them.</summary>
        Private Sub Monta()
            If mbMontada Then Return
            mbMontada = True
            For Each oColuna As ColunaED In Colunas
                grdLista.Columns.Add(New DataGridViewTextBoxColumn With {.Name = oColuna.Name, .HeaderText = oColuna.HeaderText,
                                     .Visible = oColuna.Visible, .Width = oColuna.Width})
            Next
            AddHandler NovoBotao(BotaoLocalizarText).Click, Sub(sender, e)
                                                                 RaiseEvent BotaoLocalizarEnvia()
                                                                 Dispara("btnLocalizar")
                                                             End Sub
            oDetalhes.Titulo = BotaoDetalhesTitulo
            Dim oItens As New List(Of CItemMenu)(ColecaoMenusPersonalizados)
            If BotaoDetalhesVisible Then oItens.Insert(0, oDetalhes)
            For Each oItem As CItemMenu In oItens.Where(Function(i) i.Visible)
                oItem.Botao = NovoBotao(oItem.Titulo)
                oItem.AtualizaBotao()
                Dim sNome As String = oItem.Nome
                AddHandler oItem.Botao.Click, Sub(sender, e) Dispara(sNome)
            Next
            If BotoesFecharAjuda Then
                AddHandler NovoBotao("Fechar").Click, Sub(sender, e) FindForm()?.Close()
                NovoBotao("Ajuda")
            End If
        End Sub

        Private Function NovoBotao(ByVal sTitulo As String) As Button
            Dim btnBotao As New Button With {.Text = sTitulo, .Width = 110, .Height = 23}
            pnlBotoes.Controls.Add(btnBotao)
            Return btnBotao
        End Function

    End Class

    ''' <summary>A side button of prLista: Enabled drives its button, and is off without permission.</summary>
    Public Class CItemMenu
        Public Name, Nome, Titulo, TituloBotao, ToolTip, ItemMenuPai, TransacoesAssociadas As String
        Public AlturaBotao As Integer
        Public BeginGroup, Checked, DefaultDblClick, GerarBotao As Boolean
        Public Visible As Boolean = True
        Public TemPermissao As Boolean = True
        Public Icone As Image
        Friend Botao As Button
        Private mbEnabled As Boolean = True

        Public Property Enabled As Boolean
            Get
                Return mbEnabled AndAlso TemPermissao
            End Get
            Set(ByVal value As Boolean)
                mbEnabled = value
                AtualizaBotao()
            End Set
        End Property

        ''' <summary>Keeps the item off while the logged operator lacks the permission.</summary>
        Public Sub SetaPermissao(ByVal oPermissao As CPermTrans)
            Dim oGeral As CGeralPRA = CGeralPRA.GeralAtivo
            TemPermissao = oGeral IsNot Nothing AndAlso oGeral.PossuiPerm(oPermissao.Window, oPermissao.Transacao, oPermissao.Funcao)
            AtualizaBotao()
        End Sub

        Friend Sub AtualizaBotao()
            If Botao IsNot Nothing Then Botao.Enabled = Enabled
        End Sub
    End Class

    Public Class BaseColunaED
        Public Enum enTypeTag
            NotDefined
            Nenhum
            [Decimal]
            Data
        End Enum

        Public Enum enTypeColunm
            Colunatexto
            Texto
            prLabel
        End Enum

        Public Name, HeaderText As String
        Public DataPropertyName, Mascara, Tabela_Dominio As String
        Public Visible As Boolean = True
        Public Width As Integer = 100
        Public Tag As enTypeTag

        ' Designer-only settings.
        Public Type As enTypeColunm
        Public Alinhamento As DataGridViewContentAlignment
        Public ColunaFinal, ColunaInicial As Integer
        Public Nivel As Short
        Public ColunaPai, Historico_PRCombos As String
        Public Mostrar_Codigo_Dominio, Ordenavel, [ReadOnly], ReadOnly_, Somatorio As Boolean
    End Class

    Public Class ColunaED
        Inherits BaseColunaED
    End Class

End Namespace
