Module Mdl_Survival

    Public Sub Freedman(alpha As Single, beta As Single, p1 As Single, p2 As Single, ratio As Single,
        nSided As Integer, ByRef nEvents As Long, ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub FreedmanHR(alpha As Single, beta As Single, p1 As Single, hazRatio As Single, ratio As Single,
        nSided As Integer, ByRef nEvents As Long, ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub sub_dist_HR(alpha As Single, beta As Single, hazRatio As Single, cmiMainS As Single,
        cmiMainT As Single, censS As Single, censT As Single, ratio As Single, nSided As Integer,
        ByRef nEvents As Long, ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub sub_dist_avg_HR(alpha As Single, beta As Single, hazRatio As Single, cmiMain As Single,
        tPoint As Single, tAccrual As Single, tFollow As Single, ratio As Single, nSided As Integer,
        ByRef nEvents As Long, ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub Causespecific_1CR_HR(alpha As Single, beta As Single, hazRatio As Single, cmiMainS As Single,
        cmiMainT As Single, cmiCrS As Single, cmiCrT As Single, tPoint As Single, tAccrual As Single,
        tFollow As Single, ratio As Single, nSided As Integer, ByRef nEvents As Long, ByRef n1 As Long,
        ByRef n2 As Long, ByRef NT As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub Causespecific_2CR_HR(alpha As Single, beta As Single, hazRatio As Single, cmiMainS As Single,
        cmiMainT As Single, cmiCr1S As Single, cmiCr1T As Single, cmiCr2S As Single, cmiCr2T As Single,
        tPoint As Single, tAccrual As Single, tFollow As Single, ratio As Single, nSided As Integer,
        ByRef nEvents As Long, ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        Throw New NotImplementedException()
    End Sub

End Module
