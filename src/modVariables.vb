'---------------------------------------------------------------
'   Valores compartidos por todas las formas del sistema
'---------------------------------------------------------------
Module modVariables
    'Cliente en turno
    Public mNomCli As String
    Public mPer As Integer
    Public mTel As String
    Public mNvoCli As Boolean
    '
    'Respuesta de los diálogos y mensaje de frmLis_Mensaje
    Public mResp As Integer
    Public mMsg As String
    '
    'Parámetros (LisPrm)
    Public mVecLis As String
    Public mEmp As String
    Public mNomImp As String
    Public mExhRep As String
    Public mAsunto As String
    Public mMensaje As String
    Public mCveLoc As String
    Public mPsw As String
    '
    'WhatsApp: 0 mensaje configurado, 1 mensaje de prueba
    Public mTest As Integer
    'Versión de la base de datos, comparada con el archivo VersionLis
    Public mVer As String
    '
    'Tamaño de pantalla con el que se diseñaron las formas
    Public mWidht As Integer = 1024
    Public mHeight As Integer = 768
    Public mGrdView As DataGridView
    Public mGrd As DataGrid
    '
    'Reportes
    Public mFec As String
    Public mstrFol As String
    Public mstrPer As String
    Public modRep As Integer
    Public modDataView As DataView
    '
    'Licencia y conexión
    Public mLicAutPc As String
    Public modCnx As Integer
    Public modSvrSql As String
    Public modPswSql As String
    Public modstrBDPdv As String
    Public modstrcnnBDPdv As String
    Public modstrcnnBDLis As String
End Module
