Module Mdl_Continuous

    Public Sub TwoSample_tTest_EV(alpha As Single, beta As Single, meanDiff As Single, sd As Single,
        ratio As Single, nSided As Integer, ByRef n1 As Long, ByRef n2 As Long, ByRef nTotal As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub TwoSample_tTest_uEV(alpha As Single, beta As Single, meanDiff As Single, sdS As Single,
        tau As Single, ratio As Single, nSided As Integer, ByRef n1 As Long, ByRef n2 As Long, ByRef nTotal As Long)
        Throw New NotImplementedException()
    End Sub

    Public Function OneSample_tTest(alpha As Single, beta As Single, meanDiff As Single, sd As Single,
        nSided As Integer) As Long
        Throw New NotImplementedException()
    End Function

    Public Sub TwoSample_MWTest(alpha As Single, beta As Single, meanDiff As Single, sd As Single, ratio As Single,
        nSided As Integer, ByRef n1 As Long, ByRef n2 As Long, ByRef nTotal As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub TwoSample_MWTest_NT(alpha As Single, beta As Single, pSup As Single, ratio As Single,
        nSided As Integer, ByRef n1 As Long, ByRef n2 As Long, ByRef nTotal As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub Pois(alpha As Single, beta As Single, rateS As Single, rateT As Single, ratio As Single,
        nSided As Integer, ByRef puS As Long, ByRef puT As Long, ByRef puTotal As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub Pois_RR(alpha As Single, beta As Single, rateS As Single, rateRatio As Single, ratio As Single,
        nSided As Integer, ByRef puS As Long, ByRef puT As Long, ByRef puTotal As Long)
        Throw New NotImplementedException()
    End Sub

    Public Function PMS_NoBkgrd(nReact As Integer, lambda As Single, gamma As Single) As Long
        Throw New NotImplementedException()
    End Function

    Public Function PMS_BkGrd(alpha As Single, beta As Single, lambdaBack As Single, epsPlan As Single,
        nSided As Integer) As Long
        Throw New NotImplementedException()
    End Function

    Public Sub PMS_unknBkGrd(alpha As Single, beta As Single, lambdaC As Single, epsPlan As Single, k As Single,
        nSided As Integer, ByRef nCases As Long, ByRef nControls As Long, ByRef nTotal As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub PMS_MCaseControl(alpha As Single, beta As Single, lambdaC As Single, epsPlan As Single, m As Single,
        nSided As Integer, ByRef nCases As Long, ByRef nControls As Long, ByRef nTotal As Long)
        Throw New NotImplementedException()
    End Sub

End Module
