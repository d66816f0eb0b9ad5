' Helpers of the tests: the host's logon, the screens opened as the host opens them, the messages
' that CFunGen writes to Trace, the modal windows answered or closed, and the lists' grid and buttons.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Base of the tests: logs on like the host, loads the stand-ins of the other modules, and closes
''' every window at the end.
''' </summary>
Public MustInherit Class TesteTela
    Implements IDisposable

    Protected ReadOnly oGeral As PRACAFCON.Geral = Logon()

    Protected Sub New()
        CGeralPRA.AutoModulos("PRACAF") = New AutoModulos.PRACAF
        CGeralPRA.AutoModulos("PRACAFEXP") = New AutoModulos.PRACAFEXP
        CGeralPRA.AutoModulos("PRACAFPROCADM") = New AutoModulos.PRACAFPROCADM
        CGeralPRA.AutoModulos("PRACAFJUIZOADM") = New AutoModulos.PRACAFJUIZOADM
    End Sub

    ''' <summary>Logs on the sample operator, with all its grants or only those given.</summary>
    Public Shared Function Logon(Optional ByVal asPermissoes As String() = Nothing) As PRACAFCON.Geral
        Dim oGeral As New PRACAFCON.Geral
        Dim oOperador As Stubs.Operador = Stubs.DadosExemplo.Atual.Operadores(0)
        Dim oSCA As CSCA = If(asPermissoes Is Nothing, oOperador.SCA, New CSCA With {.Permissoes = asPermissoes.ToList()})
        oGeral.Logon(oOperador.MTM, oSCA, oOperador.MTM.pMTM.NomeMunic)
        Return oGeral
    End Function

    ''' <summary>Opens the menu's form as the host does.</summary>
    Protected Function Abre(ByVal sMenu As String) As Form
        Dim frmMenu As Form = Nothing
        Executa(Sub()
                    frmMenu = oGeral.MenuClicado(sMenu)
                    oGeral.ShowForm(frmMenu, False)
                End Sub)
        Return frmMenu
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each frmAberto As Form In Application.OpenForms.Cast(Of Form).ToList()
            frmAberto.Close()
        Next
        CGeralPRA.AutoModulos.Clear()
    End Sub

    ''' <summary>
    ''' Runs acao; each modal window that opens meanwhile goes to responde, or is closed. Gives
    ''' the messages written to Trace.
    ''' </summary>
    Protected Shared Function Executa(ByVal acao As Action, Optional ByVal responde As Action(Of Form) = Nothing) As List(Of String)
        Dim oCaptura As New Captura
        Dim tmrJanelas As New Timer With {.Interval = 50}
        AddHandler tmrJanelas.Tick, Sub()
                                        For Each frmModal As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList()
                                            If responde IsNot Nothing AndAlso TypeOf frmModal Is PRCAFLIB.frmPesquisaCredenciado Then responde(frmModal) Else frmModal.Close()
                                        Next
                                    End Sub
        Trace.Listeners.Add(oCaptura)
        tmrJanelas.Start()
        Try
            acao()
        Finally
            tmrJanelas.Dispose()
            Trace.Listeners.Remove(oCaptura)
        End Try
        Return oCaptura.Mensagens
    End Function

    Private Class Captura
        Inherits TraceListener
        Public ReadOnly Mensagens As New List(Of String)

        Public Overrides Sub Write(ByVal sMensagem As String)
            Mensagens.Add(sMensagem)
        End Sub

        Public Overrides Sub WriteLine(ByVal sMensagem As String)
            Mensagens.Add(sMensagem)
        End Sub
    End Class

    ''' <summary>Answers the credenciado search: types the name and takes the first one listed.</summary>
    Protected Shared Function Escolhe(ByVal sNome As String) As Action(Of Form)
        Return Sub(frmPesquisa)
                   Controle(Of TextBox)(frmPesquisa, "txtNome").Text = sNome
                   Controle(Of ListView)(frmPesquisa, "lvwCredenciados").Items(0).Selected = True
                   frmPesquisa.DialogResult = DialogResult.OK
               End Sub
    End Function

    Protected Shared Function Controle(Of T As Control)(ByVal oPai As Control, ByVal sNome As String) As T
        Return CType(oPai.Controls.Find(sNome, True)(0), T)
    End Function

    Protected Shared Function Todos(ByVal oPai As Control) As IEnumerable(Of Control)
        Return oPai.Controls.Cast(Of Control).SelectMany(Function(oFilho) {oFilho}.Concat(Todos(oFilho)))
    End Function

    ''' <summary>Clicks the button of that text, answering the modal windows; gives the Trace messages.</summary>
    Protected Shared Function Clica(ByVal oPai As Control, ByVal sTexto As String, Optional ByVal responde As Action(Of Form) = Nothing) As List(Of String)
        Return Executa(Sub() Botao(oPai, sTexto).PerformClick(), responde)
    End Function

    Protected Shared Function Botao(ByVal oPai As Control, ByVal sTexto As String) As Button
        Return Todos(oPai).OfType(Of Button).First(Function(btn) btn.Text = sTexto)
    End Function

    Protected Shared Function Grade(ByVal oPai As Control) As DataGridView
        Return Todos(oPai).OfType(Of DataGridView).First()
    End Function

    ''' <summary>The texts of a column of the list, row by row.</summary>
    Protected Shared Function Coluna(ByVal oPai As Control, ByVal sColuna As String) As List(Of String)
        Return Grade(oPai).Rows.Cast(Of DataGridViewRow).Select(Function(oLinha) Convert.ToString(oLinha.Cells(sColuna).Value)).ToList()
    End Function

    ''' <summary>The texts of a row of the list, column by column.</summary>
    Protected Shared Function Linha(ByVal oPai As Control, ByVal iLinha As Integer) As String()
        Return Grade(oPai).Rows(iLinha).Cells.Cast(Of DataGridViewCell).Select(Function(oCelula) Convert.ToString(oCelula.Value)).ToArray()
    End Function

    ''' <summary>Selects a row of the list as a click on it does.</summary>
    Protected Shared Sub Seleciona(ByVal oPai As Control, ByVal iLinha As Integer)
        Dim grdLista As DataGridView = Grade(oPai)
        grdLista.CurrentCell = grdLista.Rows(iLinha).Cells(0)
        grdLista.Rows(iLinha).Selected = True
    End Sub

    ''' <summary>Chooses the item of a combo (ComboBox or prCombo) that shows that text; "" the blank one.</summary>
    Protected Shared Sub EscolheItem(ByVal oCombo As Object, ByVal sTexto As String)
        Dim oItens As IEnumerable(Of Object) = CType(oCombo.Items, IEnumerable).Cast(Of Object)
        oCombo.SelectedItem = oItens.First(Function(oItem) Split(oItem.ToString, "|")(0) = sTexto)
    End Sub

End Class
