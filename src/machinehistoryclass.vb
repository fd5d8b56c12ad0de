''' <summary>
''' Holds one per-instance connection wrapper field and declares no methods.
''' </summary>
Public Class machinehistoryclass

    Dim con As New connectionclass

End Class
