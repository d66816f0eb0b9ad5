' Shows one credentialed party's repeat-offence criteria. CarregaForm asks the
' HistoricoFiscalizacao service for the list. It draws one auto-sized group box per criterion,
' with three label rows per inspection inside it. It then keeps the list and the party's name in
' fields and shows the form. The print button flattens that same cached list into RelProcessosED
' rows for a Crystal report. Printing depends on CarregaForm having run first: until then
' mListaHistReincidente is Nothing and the button does nothing.
Imports PRD1LibNET
Imports PRD1LibRpt
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports PRCAFLIB

Public Class frmReincidente

    ''' <summary>
    ''' This caches the service result from CarregaForm so printing reuses it instead of calling the
    ''' service again. It stays Nothing until a non-empty result arrives.
    ''' </summary>
    Private mListaHistReincidente() As PRCAFLIB.HistoricoFiscalizacaoWS.historicoReincidenteED

    ''' <summary>
    ''' The name is used in the window caption and passed to the report's CREDENCIADO formula.
    ''' </summary>
    Private msNomeCreden As String


    ''' <summary>
    ''' This is the entry point the caller uses instead of Show. The form shows itself only when the
    ''' service returns a list. Otherwise it warns the user and closes.
    ''' </summary>
    Public Sub CarregaForm(ByVal oHistReincidenteED As PRCAFLIB.HistoricoFiscalizacaoWS.historicoReincidenteED, ByVal sNomeCreden As String)


        Dim oHistReincidenteRN As PRCAFLIB.HistoricoFiscalizacaoWS.HistoricoFiscalizacaoRNImplClient = Nothing
        Try

            ' The client is built from the shared binding and the named endpoint. The Finally
            ' block hands it to FechaCliente whether the call succeeds or fails, which aborts it
            ' if faulted and closes it otherwise.
            oHistReincidenteRN = New PRCAFLIB.HistoricoFiscalizacaoWS.HistoricoFiscalizacaoRNImplClient(PRCAFLIB.CCafGen.GetBind, PRCAFLIB.CCafGen.GetEndpointAddress("HistoricoFiscalizacao"))
            PRCAFLIB.CCafGen.gSubSetaDadosSessao(oHistReincidenteRN)

            Dim oHistFiscEDPropriedade As New PRCAFLIB.HistoricoFiscalizacaoWS.propriedadesLista
            Dim oFont As New Font(Me.Font, FontStyle.Bold)
            ' iTopoGrupo is the top of the next group box on the form. iTopoLinha is the vertical
            ' position inside the current box.
            Dim iTopoGrupo As Integer = 16
            Dim iTopoLinha As Integer = 16
            Dim aListaHistReincidente() As PRCAFLIB.HistoricoFiscalizacaoWS.historicoReincidenteED

            ' A Nothing result is treated as no criteria found. The fields are then left unchanged
            ' and the form is closed.
            aListaHistReincidente = oHistReincidenteRN.listaHistoricoReincidenteCredenciado(oHistReincidenteED, oHistFiscEDPropriedade)

            If Not aListaHistReincidente Is Nothing Then

                mListaHistReincidente = aListaHistReincidente

                For Each oHistReincidente As PRCAFLIB.HistoricoFiscalizacaoWS.historicoReincidenteED In aListaHistReincidente

                    Dim gbHistReincidente As New GroupBox
                    ' AutoSize lets each box grow to fit its labels. iTopoGrupo only estimates that
                    ' height from iTopoLinha.
                    gbHistReincidente.AutoSize = True
                    gbHistReincidente.Location = New Point(10, iTopoGrupo)
                    Me.Controls.Add(gbHistReincidente)

                    ' This resets for each box because label coordinates are relative to their
                    ' group box, not to the form.
                    iTopoLinha = 16

                    Dim lblCriterio As New Label
                    lblCriterio.Text = oHistReincidente.criterio
                    lblCriterio.AutoSize = True
                    lblCriterio.Font = oFont
                    lblCriterio.Location = New Point(16, iTopoLinha)
                    gbHistReincidente.Controls.Add(lblCriterio)

                    ' This leaves a 30-pixel gap below the bold criterion heading before the first
                    ' inspection row.
                    iTopoLinha += 30

                    For Each oFisc As PRCAFLIB.HistoricoFiscalizacaoWS.fiscHistoricoReincED In oHistReincidente.listaReincidencias

                        Dim lblFisc As New Label
                        lblFisc.Text = "Código: " & oFisc.fiscalizacao
                        lblFisc.AutoSize = True
                        lblFisc.Location = New Point(16, iTopoLinha)
                        gbHistReincidente.Controls.Add(lblFisc)

                        Dim lblDataFisc As New Label
                        lblDataFisc.Text = "Data Abertura: " & oFisc.dataAbertura
                        lblDataFisc.AutoSize = True
                        lblDataFisc.Location = New Point(150, iTopoLinha)
                        gbHistReincidente.Controls.Add(lblDataFisc)

                        Dim lblTpFisc As New Label
                        lblTpFisc.Text = "Tipo Fiscalização: " & oFisc.tipo
                        lblTpFisc.AutoSize = True
                        lblTpFisc.Location = New Point(350, iTopoLinha)
                        gbHistReincidente.Controls.Add(lblTpFisc)

                        ' Each inspection takes three rows: code, date and type; then destination
                        ' and assessment; then description. The first two rows are spaced 15
                        ' pixels apart.
                        iTopoLinha += 15

                        Dim lblDestino As New Label
                        lblDestino.Text = "Destino: " & oFisc.destino
                        lblDestino.AutoSize = True
                        lblDestino.Location = New Point(16, iTopoLinha)
                        gbHistReincidente.Controls.Add(lblDestino)

                        Dim lblAvaliacao As New Label
                        lblAvaliacao.Text = "Avaliação: " & oFisc.avaliacao
                        lblAvaliacao.AutoSize = True
                        lblAvaliacao.Location = New Point(150, iTopoLinha)
                        gbHistReincidente.Controls.Add(lblAvaliacao)

                        iTopoLinha += 15

                        Dim lblDescricao As New Label
                        lblDescricao.Text = "Descrição: " & oFisc.descricao
                        lblDescricao.AutoSize = True
                        lblDescricao.Location = New Point(16, iTopoLinha)
                        gbHistReincidente.Controls.Add(lblDescricao)

                        ' This advances by the description label's measured height plus a 20-pixel
                        ' gap before the next inspection. Example: with one inspection and a
                        ' 13-pixel label, iTopoLinha goes 16, 46, 61, 76, then 109.
                        iTopoLinha += lblDescricao.Height + 20

                    Next

                    ' The next box starts below this one. Continuing the example, iTopoGrupo goes
                    ' from 16 to 16 + 109 + 10 = 135. Setting AutoSize lets the form grow to fit
                    ' the added boxes.
                    iTopoGrupo += iTopoLinha + 10
                    Me.AutoSize = True

                Next

                Me.Text = "Critérios Reincidentes do Credenciado " & sNomeCreden

                msNomeCreden = sNomeCreden

                Me.Show()

            Else

                goGeral.FunGen.Aviso("Nenhum critério reincidente encontrado")
                ' Close is called on a form that was never shown, so the caller only ever sees the
                ' warning.
                Me.Close()

            End If

        Catch ex As Exception
            CFunGen.TrataErro(ex)
        Finally
            FechaCliente(oHistReincidenteRN)
        End Try

    End Sub


    Private Sub btnImprimirRelatorio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimirRelatorio.Click

        Try

            Dim oRelED As RelProcessosED
            ' The report is a flat list. Each criterion adds one row holding only Campo1, followed
            ' by one row per inspection holding Campo2–Campo7. This keeps the same grouping order
            ' as the on-screen boxes.
            Dim listaRelED As New List(Of RelProcessosED)
            Dim oCrystalReport As New ReportDocument
            Dim oShowrel As frmShowRelatorio

            If Not mListaHistReincidente Is Nothing Then

                For Each oHistReincidenteED As PRCAFLIB.HistoricoFiscalizacaoWS.historicoReincidenteED In mListaHistReincidente

                    oRelED = New RelProcessosED
                    oRelED.Campo1 = oHistReincidenteED.criterio
                    listaRelED.Add(oRelED)

                    For Each oFisc As PRCAFLIB.HistoricoFiscalizacaoWS.fiscHistoricoReincED In oHistReincidenteED.listaReincidencias

                        oRelED = New RelProcessosED
                        oRelED.Campo2 = "Código: " & oFisc.fiscalizacao
                        oRelED.Campo3 = "Data Abertura: " & oFisc.dataAbertura
                        oRelED.Campo4 = "Tipo: " & oFisc.tipo
                        oRelED.Campo5 = "Destino: " & oFisc.destino
                        oRelED.Campo6 = "Avaliação: " & oFisc.avaliacao
                        oRelED.Campo7 = "Descrição: " & oFisc.descricao
                        listaRelED.Add(oRelED)

                    Next

                Next
                ' The template file name and the formula names must match those defined in the
                ' report. The last three formulas take their values from the logged-in session's
                ' MTM data.
                PRCAFLIB.CCafGen.SetaCaminhoRel(oCrystalReport, "CAFRelReincidente.rpt")
                PRCAFLIB.CCafGen.SetaFormulaRel(oCrystalReport, "CREDENCIADO", msNomeCreden)
                PRCAFLIB.CCafGen.SetaFormulaRel(oCrystalReport, "CLIENTE_LOGADO", goGeral.MTM.pMTM.Cliente)
                PRCAFLIB.CCafGen.SetaFormulaRel(oCrystalReport, "OPERADOR_LOGADO", goGeral.MTM.pMTM.Operador)
                PRCAFLIB.CCafGen.SetaFormulaRel(oCrystalReport, "MUNICIPIO_LOGADO", goGeral.MTM.pMTM.NomeMunic)
                ' The list is bound under the data source name the template expects. The report is
                ' then shown in its own non-modal viewer window.
                PRCAFLIB.CCafGen.SetaDataSourceRel(oCrystalReport, "PRACAFCON_RelProcessosED", listaRelED)
                oShowrel = New frmShowRelatorio(oCrystalReport)
                oShowrel.Show()


            End If
        Catch ex As Exception
            CFunGen.TrataErro(ex)
        End Try

    End Sub


    Private Sub btnFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFechar.Click
        Me.Close()
    End Sub


End Class
