Module Mdl_PhaseII

    Public Function DoseResponse(alpha As Single, beta As Single, nDose As Integer, doseA As Single,
        doseB As Single, nSided As Integer) As Long
        Throw New NotImplementedException()
    End Function

    Public Sub ToRef_Binary(alpha As Single, beta As Single, nDose As Integer, refA As Single, refB As Single,
        ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub ToRef_Continuous(alpha As Single, beta As Single, nDose As Integer, doseB As Single,
        ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub Fleming_NS(p0 As Single, pA As Single, alpha As Single, power As Single, ByRef nOut As Long,
        ByRef cOut As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub AHern(p0 As Single, pA As Single, alpha As Single, power As Single, ByRef cOut As Long,
        ByRef nOut As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub Simon_Fg(simA As Double, simB As Double, p1 As Single, p2 As Single, ByRef optR1 As Integer,
        ByRef optR As Integer, ByRef optN1 As Integer, ByRef optN As Integer, ByRef mmR1 As Integer,
        ByRef mmR As Integer, ByRef mmN1 As Integer, ByRef mmN As Integer)
        Throw New NotImplementedException()
    End Sub

    Public Sub STD_Bayesian(bayP0 As Double, bayAlpha As Double, bayP1 As Double, bayA As Double, bayB As Double,
        bayStages As Integer, ByRef sRes1 As String, ByRef sRes2 As String, ByRef sRes3 As String,
        ByRef sRes4 As String, nSim As Integer, nFixA As Integer, nFixB As Integer)
        Throw New NotImplementedException()
    End Sub

    Public Sub DTD_Bayesian(dtdP As Double, bayP0 As Double, bayQ As Double, bayAlpha As Double, bayP1 As Double,
        bayA As Double, bayB As Double, bayStages As Integer, ByRef sRes1 As String, ByRef sRes2 As String,
        ByRef sRes3 As String, ByRef sRes4 As String, nSim As Integer, nFixA As Integer, nFixB As Integer)
        Throw New NotImplementedException()
    End Sub

    Public Sub CMsdesign(choice As Integer, nStage As Long, cmA As Double, cmB As Double, cmC As Double,
        cmD As Double, cmE As Double, cmF As Double, ByRef cmOut1 As Double, ByRef cmOut2 As Double,
        ByRef nCM1 As Long, ByRef nCM2 As Long)
        Throw New NotImplementedException()
    End Sub

    Public Function SWE_N(sweB As Single, sweA As Single, sweSteps As Long, sweP As Double) As Long
        Throw New NotImplementedException()
    End Function

End Module
