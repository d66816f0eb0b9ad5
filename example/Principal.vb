' The host's part: starts the module as the host shell does. It loads the stand-ins of the host's
' other modules, creates Geral, logs on the operator of the sample data named on the command line
' (the first one when none is named), enables the module's menus with HabilitarItemMenu and opens
' the form that MenuClicado returns.
Imports PRD1LibNET

Module Principal

    <STAThread>
    Sub Main(ByVal asArgumentos() As String)
        Application.EnableVisualStyles()
        Dim oDados As Stubs.DadosExemplo = Stubs.DadosExemplo.Atual
        Dim oOperador As Stubs.Operador = oDados.Operadores.First(
            Function(o) asArgumentos.Length = 0 OrElse o.MTM.pMTM.Operador = asArgumentos(0))

        CGeralPRA.AutoModulos("PRACAF") = New AutoModulos.PRACAF
        CGeralPRA.AutoModulos("PRACAFEXP") = New AutoModulos.PRACAFEXP
        CGeralPRA.AutoModulos("PRACAFPROCADM") = New AutoModulos.PRACAFPROCADM
        CGeralPRA.AutoModulos("PRACAFJUIZOADM") = New AutoModulos.PRACAFJUIZOADM

        Dim oGeral As New PRACAFCON.Geral
        oGeral.Logon(oOperador.MTM, oOperador.SCA, oOperador.MTM.pMTM.NomeMunic)

        Dim frmPrincipal As New Form With {.Text = "Host - " & oOperador.MTM.pMTM.Operador, .Size = New Drawing.Size(800, 500)}
        Dim mnuPrincipal As New MenuStrip
        Dim mnuConsultas As New ToolStripMenuItem("Consultas")
        For Each asMenu As String() In {New String() {"mnuConHistFiscalizacao", "Histórico de Fiscalização"},
                                        New String() {"mnuConProcAdm", "Processo Administrativo por Tipo de Credenciado"},
                                        New String() {"mnuConsultaGeral", "Consulta Histórico"}}
            Dim sNome As String = asMenu(0)
            Dim mnuItem As New ToolStripMenuItem(asMenu(1)) With {.Name = sNome, .Enabled = oGeral.HabilitarItemMenu(sNome)}
            AddHandler mnuItem.Click, Sub(sender, e) oGeral.ShowForm(oGeral.MenuClicado(sNome), False)
            mnuConsultas.DropDownItems.Add(mnuItem)
        Next
        mnuPrincipal.Items.Add(mnuConsultas)
        frmPrincipal.MainMenuStrip = mnuPrincipal
        frmPrincipal.Controls.Add(mnuPrincipal)
        Application.Run(frmPrincipal)
    End Sub

End Module
