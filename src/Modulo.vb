Imports PRD1LibNET
Imports PRCAFLIB

Module Modulo
    Private moGeral As PRD1LibNET.CGeralPRA
    '
    Public Property goGeral As PRD1LibNET.CGeralPRA
        Get
            Return moGeral
        End Get
        Set(vGeral As PRD1LibNET.CGeralPRA)
            moGeral = vGeral
        End Set
    End Property
    Public ReadOnly Property goTrataBD As PRD1LibC.GDDtrataBD
        Get
            Return goGeral.TrataBD
        End Get
    End Property
    ''' <summary>
    ''' This forwards to the instance set by the Geral constructor and fails if none has been
    ''' created yet.
    ''' </summary>
    Public Function PossuiPerm(ByVal sWindow As String, _
                               ByVal sTransacao As String, _
                               ByVal sFuncao As String) As Boolean
        Return moGeral.PossuiPerm(sWindow, sTransacao, sFuncao)

    End Function

    Public Function Logado() As Boolean
        Return moGeral.Logado
    End Function

    ''' <summary>
    ''' Releases a service client once its calls are done or have failed: aborted when a failed
    ''' call faulted its channel, closed otherwise. A client never created (Nothing) is left alone.
    ''' </summary>
    Public Sub FechaCliente(ByVal oCliente As Object)
        If oCliente Is Nothing Then Return
        If oCliente.State = ServiceModel.CommunicationState.Faulted Then oCliente.Abort() Else oCliente.Close()
    End Sub

    ''' <summary>
    ''' Formata uma hora em String. Entrada: 09:10:30. Saída: 09:10
    ''' </summary>
    ''' <param name="sHora">String com os valores de uma hora sem delimitadores ou com delimitadores.</param>
    ''' <returns></returns>
    ''' <remarks>A hora será formatada no formato hh:mm:ss</remarks>
    Public Function ForHora(ByVal sHora As String, _
                            Optional ByVal NoSeconds As Boolean = False) As String
        Try
            ' Colons are stripped so "09:10:30" and "091030" yield the same digits. Val("") is
            ' 0, so empty input formats as "00:00:00".
            sHora = Replace(sHora, ":", "")
            If NoSeconds Then
                ' Input with seconds is padded to six digits and the seconds dropped:
                ' "09:10:30" -> "091030" -> "09:10"; "09:10" -> "0910" -> "09:10".
                sHora = Format(Val(sHora), If(Len(sHora) > 4, "000000", "0000"))
                Return sHora.Substring(0, 2) & ":" & sHora.Substring(2, 2)
            Else
                ' Zero-padding restores a dropped leading zero: "9:10:30" -> "91030" ->
                ' "091030" -> "09:10:30".
                sHora = Format(Val(sHora), "000000")
                Return sHora.Substring(0, 2) & ":" & sHora.Substring(2, 2) & ":" & sHora.Substring(4, 2)
            End If
        Catch ex As Exception
            Throw New Exception("Ocorreu um erro na formatação da hora.", ex)
        End Try
    End Function


    ''' <summary>
    ''' Função responsável pela formatação de data.
    ''' </summary>
    ''' <param name="data">Data no formato de (Numeric) YYYYMMDD(ex.:20120530 = 30/05/2012</param>
    ''' <returns>Retorna uma data no formato DateTime.Format(sDate,vbShortDate) ex. 30/05/2012</returns>
    Public Function FormataDataYYYYMMDD(ByVal data As Long) As Date
        ' A zero input skips the body, so the function returns the default Date, which equals
        ' Date.MinValue. An invalid date gives the same result.
        If Not data.Equals(0) Then
            Try
                data = Format(Val(data), "00000000")
                ' Example: 20120530 splits into year 2012, month 05, day 30. An out-of-range
                ' month or day throws and is caught below.
                Dim vDate As New DateTime(CInt(data.ToString.Substring(0, 4)), CInt(data.ToString.Substring(4, 2)), CInt(data.ToString.Substring(6, 2)))
                Return FormatDateTime(vDate, vbShortDate)
            Catch ex As Exception
                Return Date.MinValue
            End Try
        End If
    End Function


End Module
