Imports System.IO.File
Imports System.IO.Path
Module Globals_Even
    '***** DTXM2 Project *****
#Const DTXM2_Even_Defined_t = True
    'Use this constant and 'DTXM2_Odd_Defined_t' to compile seperate DTXM2 radios
#If DTXM2_Even_Defined_t Or Not DTXM2_Odd_Defined_t Then
    ''' <summary>
    ''' Even parity applies when DTXM2_Even_Defined_t is True or DTXM2_Odd_Defined_t is undefined.
    ''' </summary>
    Public ParityBit As System.IO.Ports.Parity = System.IO.Ports.Parity.Even
#End If
End Module
