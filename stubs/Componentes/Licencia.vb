'---------------------------------------------------------------
'   Stand-ins for the maker's licence readers (EncDecMD5 and
'   claseLeerLicMacAdr). They never grant a licence: no key can
'   be decrypted and no PC licence is read.
'---------------------------------------------------------------
Public Class EncDecMD5
    Public Function DecryptPassword(ByVal strTexto As String) As Object
        Throw New Exception("Licencia inválida.")
    End Function
End Class

Public Class claseLeerLicMacAdr
    Public Sub Leer_LicenciaMac()
    End Sub
End Class
