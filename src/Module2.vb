''' <summary>
''' Shares one module-level Double array, indexed 0 through 1024, across the program.
''' </summary>
Module Module2
    ''' <summary>
    ''' The upper bound is inclusive, so this holds 1025 elements.
    ''' </summary>
    Public RxData(1024) As Double
End Module
