''' <summary>
''' Prints DPWord's release name, then its application's Visible flag.
''' </summary>
Module Program
    Sub Main()
        Console.WriteLine(DPWord.getVersion())
        Console.WriteLine("Visible: " & DPWord.getApplication().Visible)
    End Sub
End Module
