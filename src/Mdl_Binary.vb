Module Mdl_Binary

    Public Sub X2Test(alpha As Single, beta As Single, p1 As Single, p2 As Single, ratio As Single,
        nSided As Integer, ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long, ByRef n1c As Long, ByRef n2c As Long,
        ByRef NTc As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub X2Test_OR(alpha As Single, beta As Single, p1 As Single, oddsR As Single, ratio As Single,
        nSided As Integer, ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long, ByRef n1c As Long, ByRef n2c As Long,
        ByRef NTc As Long)
        Throw New NotImplementedException()
    End Sub

    Public Function OnePKnown(alpha As Single, beta As Single, p1 As Single, p2 As Single,
        nSided As Integer) As Long
        Throw New NotImplementedException()
    End Function

    Public Sub Ordinal_Gamma(alpha As Single, beta As Single, ordA As Single, ordB As Single, ratio As Single,
        nSided As Integer, ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub Ordinal_POdds3(alpha As Single, beta As Single, ordA As Single, cat1 As Single, cat2 As Single,
        cat3 As Single, ratio As Single, nSided As Integer, ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub Ordinal_POdds4(alpha As Single, beta As Single, ordA As Single, cat1 As Single, cat2 As Single,
        cat3 As Single, cat4 As Single, ratio As Single, nSided As Integer, ByRef n1 As Long, ByRef n2 As Long,
        ByRef NT As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub Ordinal_POdds5(alpha As Single, beta As Single, ordA As Single, cat1 As Single, cat2 As Single,
        cat3 As Single, cat4 As Single, cat5 As Single, ratio As Single, nSided As Integer, ByRef n1 As Long,
        ByRef n2 As Long, ByRef NT As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub Ordinal_POdds6(alpha As Single, beta As Single, ordA As Single, cat1 As Single, cat2 As Single,
        cat3 As Single, cat4 As Single, cat5 As Single, cat6 As Single, ratio As Single, nSided As Integer,
        ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub Ordinal_POdds7(alpha As Single, beta As Single, ordA As Single, cat1 As Single, cat2 As Single,
        cat3 As Single, cat4 As Single, cat5 As Single, cat6 As Single, cat7 As Single, ratio As Single,
        nSided As Integer, ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub Ordinal_NP_Odds3(alpha As Single, beta As Single, cat1 As Single, cat2 As Single, cat3 As Single,
        ctl1 As Single, ctl2 As Single, ctl3 As Single, ratio As Single, nSided As Integer, ByRef n1 As Long,
        ByRef n2 As Long, ByRef NT As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub Ordinal_NP_Odds4(alpha As Single, beta As Single, cat1 As Single, cat2 As Single, cat3 As Single,
        cat4 As Single, ctl1 As Single, ctl2 As Single, ctl3 As Single, ctl4 As Single, ratio As Single,
        nSided As Integer, ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        Throw New NotImplementedException()
    End Sub

    Public Sub Ordinal_NP_Odds5(alpha As Single, beta As Single, cat1 As Single, cat2 As Single, cat3 As Single,
        cat4 As Single, cat5 As Single, ctl1 As Single, ctl2 As Single, ctl3 As Single, ctl4 As Single, ctl5 As Single,
        ratio As Single, nSided As Integer, ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        Throw New NotImplementedException()
    End Sub

End Module
