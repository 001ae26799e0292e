'---------------------------------------------------------------
'   Stand-in for dllInstServSierra, the installer of the maker's
'   Windows service. There is no such service here: it does
'   nothing.
'---------------------------------------------------------------
Namespace dllInstServSierra
    Public Class claInstServSierra
        Public Sub Instalar_ServicioSierra()
        End Sub
    End Class
End Namespace
