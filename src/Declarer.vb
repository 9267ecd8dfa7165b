''' <summary>
''' Values shared by the whole program.
''' </summary>
Friend Module Declarer
    ''' <summary>
    ''' The folder the program started from, set by Splash. SelfService lets errors surface only
    ''' when it ends in "Debug".
    ''' </summary>
    Public startPath As String
End Module
