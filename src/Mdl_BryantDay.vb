''' <summary>
''' Wraps a native routine that takes two P pairs, two alpha values and beta and returns six integer
''' design values through a seven-element Long array. The public function widens its Single inputs
''' to Double, makes one native call and copies results out only on success.
''' </summary>
Module Mdl_BryantDay
    ' 7 elements starting at index 0
    Private Declare Function fnBryantDaydll Lib "BryantDay.dll" Alias "fnBryantDaydll" (ByVal Pr0 As Double, ByVal Pr1 As Double,
                                                                                    ByVal Pt0 As Double, ByVal Pt1 As Double,
                                                                                    ByVal alpha_R As Double, ByVal alpha_T As Double,
                                                                                  ByVal beta As Double, ByRef inArr() As Long,
                ByVal ArrSize As Long) As Integer
    Public Function BryantDayDLL(Pr0 As Single, Pr1 As Single,
                        Pt0 As Single, Pt1 As Single,
                        alpha_R As Single, alpha_T As Single,
                        beta As Single, ByRef N1 As Integer, ByRef CR1 As Integer, ByRef CT1 As Integer,
                                ByRef N2 As Integer, ByRef CR2 As Integer, ByRef CT2 As Integer,
                                ByRef ExAcc As Double) As Boolean
        Dim Retval As Integer
        Dim ArrSize As Long = 7
        ' Indices 0 through 6 match the size of 7 passed to the native call; element 0 is not
        ' copied out.
        Dim resultArr(6) As Long
        BryantDayDLL = False

        Retval = fnBryantDaydll(Pr0, Pr1, Pt0, Pt1, alpha_R, alpha_T, beta, resultArr, ArrSize)

        ' Any other return leaves the function False and every ByRef output at the caller's value.
        If Retval = 1 Then
            BryantDayDLL = True
            N1 = resultArr(1)
            CR1 = resultArr(2)
            CT1 = resultArr(3)
            N2 = resultArr(4)
            CR2 = resultArr(5)
            CT2 = resultArr(6)
        End If

    End Function

End Module
