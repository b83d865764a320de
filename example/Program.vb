''' <summary>
''' Calls Encrypt before printing encrypted, then prints NumberEN(args(0)) and randomroz(args(1)).
''' </summary>
Module Program
    Sub Main(args As String())
        Encrypt()
        Console.WriteLine(encrypted)
        Console.WriteLine(NumberEN(args(0)))
        Console.WriteLine(randomroz(args(1)))
    End Sub
End Module
