''' <summary>
''' Dialog shown while install2.bat runs; it declares no members itself.
''' </summary>
Public Class wait

End Class
