''' <summary>
''' Master > Import ExelData > Import Details: the machine master import of ImportFromMachineExcel
''' (an Excel sheet read into the grid, then saved row by row into mechine_details).
''' </summary>
Public Class ImportIems
End Class
