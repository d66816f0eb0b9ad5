' Fetches one fiscalizacao record by its internal number through the web service client, then
' builds either frmDetalhesDestinoFisc or frmHistoricoOnline from it and docks it in pnlConteudo.
Imports PRCAFLIB.CCafGen


Public Class frmHistoricoCredenciado
    Public Sub New(ByVal iNroIntFiscalizacao As Long, Optional ByVal mostraHistAtual As Boolean = False)
        InitializeComponent()

        Dim oFiscRN As New PRCAFLIB.FiscalizacaoWS.FiscalizacaoRNImplClient(GetBind(), GetEndpointAddress("Fiscalizacao"))
        gSubSetaDadosSessao(oFiscRN)

        Dim oFiscalizacao As New PRCAFLIB.FiscalizacaoWS.fiscalizacaoED
        oFiscalizacao.nroIntFiscalizacao = iNroIntFiscalizacao
        ' The Specified flag must be set for the number to be serialized into the request.
        oFiscalizacao.nroIntFiscalizacaoSpecified = True
        Try
            ' The Finally block closes the client even if consulta throws, and the exception then
            ' leaves the constructor.
            oFiscalizacao = oFiscRN.consulta(oFiscalizacao)
        Finally
            FechaCliente(oFiscRN)
        End Try

        Dim oGruposED As PRCAFLIB.FiscalizacaoWS.grupoFiscalizadoED() = oFiscalizacao.gruposFiscalizados

        If mostraHistAtual Then
            Dim frDet As New PRCAFLIB.frmDetalhesDestinoFisc(oFiscalizacao)
            frDet.Anchor = AnchorStyles.Top
            ' Top is 1 and Left is 4, so the sum 5 equals Top Or Left.
            frDet.Anchor += AnchorStyles.Left

            pnlConteudo.Controls.Add(frDet)
        Else
            Dim frDet As New PRCAFLIB.frmHistoricoOnline(oFiscalizacao)
            frDet.Anchor = AnchorStyles.Top
            frDet.Anchor += AnchorStyles.Left

            pnlConteudo.Controls.Add(frDet)
        End If

    End Sub

End Class
