''' <summary>
''' The scanner choices made in the scanner settings dialog (Form7), kept while the program runs;
''' each starts at the first item of its list.
''' </summary>
Public NotInheritable Class newsc
    Public Shared color As Integer
    Public Shared paper As Integer
    Public Shared adf As Integer
    Public Shared UseDialog As Boolean
End Class
