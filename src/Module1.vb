''' <summary>
''' Declares one public, program-wide integer, OffsetTX, with a fixed starting value.
''' </summary>
Module Module1
Public OffsetTX As Integer = 581605000
End Module
