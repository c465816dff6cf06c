Module Mdl_Common
    Public flag_RF As Integer ' Radio Button Flag (1 = 1-sided, 2 = 2-sided)
    Public flag_RFP4 As Integer ' Radio Button Flag (1 = N1, 2 = N2, 0 = OFF)
    '----------------------------------------------------- 
    ' Hazard Rate Piecewise Exponential related variables
    ' 
    ' flag_PE = integer for if the user wants the MS program to calculate PE events
    ' P4 = probablity of dying at end of study
    ' flag_RFP4 = integer for which group we calculate P4 for in MS (1 or 2)
    Public flag_PE As Boolean
    Public P4 As Double
    '----------------------------------------------------- 
    ' delta variables for hazard rate
    ' 
    Public dbl_del1, dbl_del2 As Double
End Module
