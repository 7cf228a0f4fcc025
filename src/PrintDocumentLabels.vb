Imports System.Drawing.Printing
Imports System.Collections.ObjectModel

''' <summary>
''' The print document of the payment schedule. It carries the blocks to print: the column header
''' block first, then a block a row, each cell on its own line.
''' </summary>
Public Class PrintDocumentLabels
    Inherits PrintDocument

    ''' <summary>
    ''' The blocks that Form1 fills before printing and its PrintPage handler reads.
    ''' </summary>
    Public Property Data As Collection(Of String)

End Class
