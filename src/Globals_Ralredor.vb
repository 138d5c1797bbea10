''' <summary>
''' Holds one shared Boolean switch, Monaco, initially False.
''' </summary>
Module Globals_Ralredor

    Public Monaco As Boolean = False

End Module
