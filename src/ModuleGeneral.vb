''' <summary>
''' Holds application-wide variables that any code in the project can read or change without an
''' instance: session user and profile, cash register, currency, business details, printer and paper
''' settings, and tax flags. Only DEMO (True) and IMPUESTO (19) start with values. Every other
''' member starts as Nothing, 0 or False until assigned. IMPUESTO is an Integer, so it holds only
''' whole numbers.
''' </summary>
Module ModuleGeneral
    Public NROVALEFISCAL As Integer
    Public DEMO As Boolean = True
    Public IMPUESTO As Integer = 19
    Public POSICION As String
    Public USUARIOLOGUEADO As String
    Public IDUSUARIO As Integer
    Public IDPERFIL As Integer
    Public NROCAJA As Integer ' Caja principal,
    Public IDMAQUINA As String
    Public CODIGOCAJAOPERACION As Integer
    Public LOGO As String
    Public MONEDA As Integer
    Public SIMBOLOM As String ' Indica el signo de la moneda
    Public NOMBREVENDEDOR As String '  Usuario que está conectado
    Public NOMBRENEGOCIO As String
    Public DIRECCIONNEGOCIO As String
    Public TELEFONONEGOCIO As String
    Public RUTNEGOCIO As String
    Public CIUDADNEGOCIO As String
    Public GIRONEGOCIO As String
    Public NOMBREIMPRESORA As String
    Public ANCHOPAPEL As String
    Public ALTOPAPEL As String
    Public IMPFISCAL As Boolean

    Public ROLUNTRIB As String
    Public NROFECHARES As String
    Public CASAMATRIZ As String
    Public DEMOTIEMPO As Boolean
    Public DELIVERY As Boolean
    Public SEPARATORDEC As String
    Public CARACTMAL As Integer
    Public CARACTREPL As Integer

#Region "Funciones"

#End Region

End Module
