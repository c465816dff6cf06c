Module Mdl_RepeatedNI

    Public Sub Prepost_Means(ByVal alpha As Single, ByVal beta As Single, ByVal meanDiff As Single,
        ByVal sd As Single, ByVal nPre As Integer, ByVal nPost As Integer, ByVal rho As Single, ByVal ratio As Single,
        ByVal nSided As Integer, ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub Post_Rslope(ByVal alpha As Single, ByVal beta As Single, ByVal slopeDiff As Single,
        ByVal sd As Single, ByVal rho As Single, ByVal dt2 As Single, ByVal ratio As Single, ByVal nSided As Integer,
        ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub Post_Rweight(ByVal alpha As Single, ByVal beta As Single, ByVal meanDiff As Single,
        ByVal sd As Single, ByVal rWeight As Single, ByVal ratio As Single, ByVal nSided As Integer, ByRef n1 As Long,
        ByRef n2 As Long, ByRef NT As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub NI_2Means_Independent(ByVal alpha As Single, ByVal beta As Single, ByVal muS As Single,
        ByVal muT As Single, ByVal sigma As Single, ByVal eta As Single, ByVal ratio As Single, ByRef n1 As Long,
        ByRef n2 As Long, ByRef NT As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub NI_Diff2Means_Independent(ByVal alpha As Single, ByVal beta As Single, ByVal stdDiff As Single,
        ByVal stdLimit As Single, ByVal ratio As Single, ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub NI_Diff2Means_Matched(ByVal alpha As Single, ByVal beta As Single, ByVal stdDiff As Single,
        ByVal stdLimit As Single, ByRef NT As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub NI_Diff2Ps_Independent(ByVal alpha As Single, ByVal beta As Single, ByVal piS As Single,
        ByVal piT As Single, ByVal eta As Single, ByVal ratio As Single, ByRef n1 As Long, ByRef n2 As Long,
        ByRef NT As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub NI_Diff2Ps_Matched(ByVal alpha As Single, ByVal beta As Single, ByVal piS As Single,
        ByVal piT As Single, ByVal pi11 As Single, ByVal eta As Single, ByRef NT As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub NI_HR(ByVal alpha As Single, ByVal beta As Single, ByVal hr0 As Single, ByVal hr1 As Single,
        ByVal lambdaS As Single, ByVal accrual As Single, ByVal followUp As Single, ByVal censRate As Single,
        ByVal ratio As Single, ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        Throw New NotImplementedException()
    End Sub

End Module
