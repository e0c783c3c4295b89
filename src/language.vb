''' <summary>
''' Holds one shared Portuguese text string, readable anywhere within the assembly.
''' </summary>
Module language
    Friend msg1pt As String = "teste portugues"

End Module
