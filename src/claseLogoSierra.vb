'---------------------------------------------------------------
'   Logo e icono de la empresa, cuando existen sus archivos.
'---------------------------------------------------------------
Public Class claseLogoSierra
    Public clase_picLogo1c As Image
    Public clase_icon As Icon
    Dim strLogo As String = "C:\SierraDocs\Logos\Logo1c.png"
    Dim strIcono As String = "C:\SierraDocs\Logos\Logo.ico"
    '
    Public Sub clase_ExhibeLogo()
        ' A missing file leaves its field untouched, which is Nothing on a new instance.
        If IO.File.Exists(strLogo) Then
            ' Reading a copy into memory keeps the file itself from staying locked.
            clase_picLogo1c = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(strLogo)))
        End If
        If IO.File.Exists(strIcono) Then
            clase_icon = New Icon(New IO.MemoryStream(IO.File.ReadAllBytes(strIcono)))
        End If
    End Sub
End Class
