Module Mdl_Cluster

    Public Sub NAD_Cont(alpha As Single, beta As Single, delta As Single, sigma As Single, rho As Single,
        m As Integer, phi As Single, nSided As Integer, ByRef nS As Long, ByRef nT As Long, ByRef N As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub AD_Cont(alpha As Single, beta As Single, delta As Single, sigmaTotal As Single, rho As Single,
        m As Integer, phi As Single, nSided As Integer, ByRef kS As Long, ByRef kT As Long, ByRef K As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub NAD_Binary(alpha As Single, beta As Single, delta As Single, sigma As Single, rho As Single,
        m As Integer, phi As Single, nSided As Integer, ByRef nS As Long, ByRef nT As Long, ByRef N As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub AD_Binary(alpha As Single, beta As Single, delta As Single, sigmaTotal As Single, rho As Single,
        m As Integer, phi As Single, nSided As Integer, ByRef kS As Long, ByRef kT As Long, ByRef K As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub NAD_Ordinal(alpha As Single, beta As Single, ORplan As Single, Gam As Single, rho As Single,
        m As Integer, phi As Single, nSided As Integer, ByRef nS As Long, ByRef nT As Long, ByRef N As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub AD_Rate(alpha As Single, beta As Single, lamS As Single, lamT As Single, cvS As Single,
        cvT As Single, FU As Single, m As Integer, phi As Single, nSided As Integer, ByRef kS As Long,
        ByRef kT As Long, ByRef K As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub NAD_Survival(alpha As Single, beta As Single, gamS As Single, gamT As Single, rho As Single,
        m As Integer, phi As Single, nSided As Integer, ByRef nS As Long, ByRef nT As Long, ByRef N As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub AD_Matched(alpha As Single, beta As Single, delta As Single, sigma As Single, rho As Single,
        m As Integer, nSided As Integer, ByRef kPairs As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub NAD_Cross(alpha As Single, beta As Single, delta As Single, sigma As Single, eta As Single,
        omega As Single, m As Integer, nSided As Integer, ByRef kCross As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub SWD_CS(N0 As Long, rho As Single, omega As Single, A As Integer, b As Integer, S As Integer,
        g As Integer, m As Integer, ByRef rCS As Double, ByRef deSWD As Double, ByRef deCluster As Double,
        ByRef deFull As Double, ByRef NSWD As Long, ByRef KSWD As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub SWD_CC(N0 As Long, rho As Single, omega As Single, piIAC As Single, A As Integer, b As Integer,
        S As Integer, g As Integer, m As Integer, ByRef rCC As Double, ByRef deSWD As Double,
        ByRef deCluster As Double, ByRef deFull As Double, ByRef NSWD As Long)
        Throw New NotImplementedException()
    End Sub

End Module
