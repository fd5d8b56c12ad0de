''' <summary>
''' Empty class: declares no members, so instances carry no state.
''' </summary>
Public Class machinehistory

End Class
