''' <summary>
''' Holds EditedQuote, a single string shared across the whole project.
''' </summary>
Module Module1
    Public EditedQuote As String

End Module
