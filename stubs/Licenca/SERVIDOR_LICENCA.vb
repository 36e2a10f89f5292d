Option Compare Text

''' <summary>
''' STAND-IN for the licence and credit server, which can't be had here. It is not that server:
''' it always refuses (no licence, no credit), and nothing makes it accept.
''' </summary>
Public Class SERVIDOR_LICENCA

    Public Function LICENCA_ACTIVA() As Boolean
        Return False
    End Function

    Public Function RESERVAR(ByVal RE1 As Integer, ByVal RE2 As Long) As Boolean
        Return False
    End Function

    Public Function COBRAR(ByVal CO1 As Integer, ByVal CO2 As Long) As Boolean
        Return False
    End Function

    Public Sub TERMINAR()
    End Sub

End Class
