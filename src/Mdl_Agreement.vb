Module Mdl_Agreement

    Public Function Pearson(alpha As Single, beta As Single, rCorr As Single, nSided As Integer) As Long
        Throw New NotImplementedException()
    End Function

    Public Function PearsonCI(alpha As Single, ciWidth As Single, rCorr As Single) As Long
        Throw New NotImplementedException()
    End Function

    Public Function SpearmanCI(alpha As Single, ciWidth As Single, rCorr As Single) As Long
        Throw New NotImplementedException()
    End Function

    Public Function Agreement(alpha As Single, ciWidth As Single, piDis As Single) As Long
        Throw New NotImplementedException()
    End Function

    Public Function Reprod(alpha As Single, wXi As Single, xi As Single) As Long
        Throw New NotImplementedException()
    End Function

    Public Sub AgreeReprod(alpha As Single, wXi As Single, wTheta As Single, xi As Single, thetaDis As Single,
        ByRef nTotal As Long, ByRef nEq As Long, ByRef mOpt As Long)
        Throw New NotImplementedException()
    End Sub

    Public Function CohenKappa(alpha As Single, ciWidth As Single, piPos As Single, kappa As Single) As Long
        Throw New NotImplementedException()
    End Function

    Public Function ICC_CI(alpha As Single, ciWidth As Single, rCorr As Single, nRaters As Single) As Long
        Throw New NotImplementedException()
    End Function

    Public Function ICC_HT(alpha As Single, beta As Single, rho0 As Single, rho1 As Single, nRaters As Single,
        nSided As Integer) As Long
        Throw New NotImplementedException()
    End Function

    Public Function RI_Normal(alpha As Single, cutAlpha As Single, rhoPlan As Single) As Long
        Throw New NotImplementedException()
    End Function

    Public Function RI_nonNormal(alpha As Single, cutAlpha As Single, rhoPlan As Single) As Long
        Throw New NotImplementedException()
    End Function

    Public Sub LiFine_1sample_Mtd0(alpha As Single, power As Single, seKnown As Single, sePlan As Single,
        prev As Single, ByRef NT As Long, ByRef lfPower As Double, ByRef lfN As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub RI_2sampleInd(alpha As Single, beta As Single, seA As Single, seB As Single, ratio As Single,
        prev As Single, nSided As Integer, ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub RI_2samplePaired(alpha As Single, beta As Single, seA As Single, seB As Single, prev As Single,
        nSided As Integer, ByRef NT As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub ROC_Single(alpha As Single, omega As Single, R As Single, FPR As Single, TPR As Single,
        ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        Throw New NotImplementedException()
    End Sub

End Module
