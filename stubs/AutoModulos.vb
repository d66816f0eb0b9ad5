' Plain stand-ins of the host's other modules (PRACAF, PRACAFEXP, PRACAFPROCADM, PRACAFJUIZOADM),
' which can't be had: the example host loads them, and each only shows what it was asked to open.
Imports PRD1LibNET
Imports PRCAFLIB.CafProcessoAdministrativoWS

Namespace AutoModulos

    Public Class PRACAF
        Public Sub AbrirFormBase(ByVal nroIntFiscalizacao As Long)
            CFunGen.Aviso("PRACAF: formulários da fiscalização nº " & nroIntFiscalizacao)
        End Sub
    End Class

    Public Class PRACAFEXP
        Public Sub AbrirFormExpediente(ByVal nroIntExpediente As Long, ByVal sModo As String)
            CFunGen.Aviso("PRACAFEXP: expediente nº " & nroIntExpediente & " (modo " & sModo & ")")
        End Sub
    End Class

    Public Class PRACAFPROCADM
        Public Sub AbrirDetalhesProcAdm(ByVal oProcesso As processoAdministrativoED)
            CFunGen.Aviso("PRACAFPROCADM: detalhes do processo " & Format(oProcesso.anoNroProcManual, "0000") & "/" & Format(oProcesso.seqCodProcManual, "000000"))
        End Sub

        Public Sub AbrirDetalhesProcAdm(ByVal nroIntProcAdm As Long)
            CFunGen.Aviso("PRACAFPROCADM: detalhes do processo nº " & nroIntProcAdm)
        End Sub
    End Class

    Public Class PRACAFJUIZOADM
        Public Sub AbrirFormDetalhesJuizo(ByVal nroIntJuizo As Long)
            CFunGen.Aviso("PRACAFJUIZOADM: juízo de admissibilidade nº " & nroIntJuizo)
        End Sub
    End Class

End Namespace
