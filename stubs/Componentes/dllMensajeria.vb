'---------------------------------------------------------------
'   Stand-in for dllMensajeria, the WhatsApp sender. WhatsApp
'   can't be reached here: each message is appended to the outbox
'   file WhatsApp.txt in the working folder.
'---------------------------------------------------------------
Namespace dllMensajeria
    Public Class RespuestaEnvio
    End Class
    '
    Public Class Mensajes
        Public Shared Function EnviarWhatsapp(ByVal numDst As String, ByVal Asu As String, ByVal mns As String, ByVal numRtn As String, ByVal Patharch As String) As RespuestaEnvio
            IO.File.AppendAllText("WhatsApp.txt", "Para: " & numDst & vbLf & "Asunto: " & Asu & vbLf & "Mensaje: " & mns & vbLf & "Responder a: " & numRtn & vbLf & "Adjunto: " & Patharch & vbLf & vbLf)
            Return New RespuestaEnvio
        End Function
    End Class
End Namespace
