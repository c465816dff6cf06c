Module Mdl_PairedCI

    Public Function Paired_BinaryData(alpha As Single, beta As Single, oddsR As Single, pDisc As Single,
        nSided As Integer) As Long
        Throw New NotImplementedException()
    End Function

    Public Function Ndis_PairedBinary(alpha As Single, beta As Single, oddsR As Single, nSided As Integer) As Long
        Throw New NotImplementedException()
    End Function

    Public Function Paired_ContData(alpha As Single, beta As Single, meanDiff As Single, sd As Single,
        nSided As Integer) As Long
        Throw New NotImplementedException()
    End Function

    Public Sub CI_largePop(conf As Single, ciWidth As Single, p1 As Single, ByRef NT As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub CI_extremeP(conf As Single, ciWidth As Single, p1 As Single, ByRef NT As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub CI_2Sample_unpaired(p1 As Single, p2 As Single, conf As Single, ciWidth As Single, ratio As Single,
        ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub CI_OR_Independent(conf As Single, eps As Single, p1 As Single, p2 As Single, ratio As Single,
        ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub CI_2Sample_paired(p1 As Single, p2 As Single, conf As Single, ciWidth As Single, rho As Single,
        ByRef n1 As Long, ByRef n2 As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub CI_singleMean(conf As Single, ciWidth As Single, sd As Single, ByRef n2 As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub CI_Diff2Means_Independent(conf As Single, ciWidth As Single, sd As Single, ratio As Single,
        ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub CI_Diff2Means_Matched(conf As Single, ciWidth As Single, sd As Single, ByRef n2 As Long)
        Throw New NotImplementedException()
    End Sub

End Module
