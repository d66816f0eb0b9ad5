Imports PRCAFLIB.CCafGen


Public Class frmHistoricoCredenciado
    Public Sub New(ByVal iNroIntFiscalizacao As Long, Optional ByVal mostraHistAtual As Boolean = False)
        InitializeComponent()

        Dim oFiscRN As New PRCAFLIB.FiscalizacaoWS.FiscalizacaoRNImplClient(GetBind(), GetEndpointAddress("Fiscalizacao"))
        gSubSetaDadosSessao(oFiscRN)

        Dim oFisce As New PRCAFLIB.FiscalizacaoWS.fiscalizacaoED
        oFisce.nroIntFiscalizacao = iNroIntFiscalizacao
        ' Without this flag the serializer leaves the number out of the request.
        oFisce.nroIntFiscalizacaoSpecified = True
        ' The server's record replaces the request object.
        Try
            oFisce = oFiscRN.consulta(oFisce)
        Finally
            FechaCliente(oFiscRN)
        End Try

        Dim oGruposED As PRCAFLIB.FiscalizacaoWS.grupoFiscalizadoED() = oFisce.gruposFiscalizados

        If mostraHistAtual Then
            Dim frDet As New PRCAFLIB.frmDetalhesDestinoFisc(oFisce)
            frDet.Anchor = AnchorStyles.Top
            ' Adding acts as Or only because Top and Left are separate bits.
            frDet.Anchor += AnchorStyles.Left

            pnlConteudo.Controls.Add(frDet)
        Else
            Dim frDet As New PRCAFLIB.frmHistoricoOnline(oFisce)
            frDet.Anchor = AnchorStyles.Top
            frDet.Anchor += AnchorStyles.Left

            pnlConteudo.Controls.Add(frDet)
        End If

    End Sub

End Class
