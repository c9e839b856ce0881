''' <summary>
''' Holds model identifiers as public string constants, so every caller shares one spelling of each
''' name.
''' </summary>
Module modABPM

    Public Const TM2420 As String = "TM-2420"
    Public Const TM2421 As String = "TM-2421"
    Public Const TM2430 As String = "TM-2430"
    Public Const TM2431 As String = "TM-2431"
    Public Const UA767PC As String = "UA-767PC"
    Public Const UB511 As String = "UB-511USB"
    Public Const UB401P As String = "UB-401P"
    Public Const TM2030 As String = "TM2030"
    Public Const TM2021 As String = "TM2021"

End Module
