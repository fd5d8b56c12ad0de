''' <summary>
''' Held by the service entry screens; they call none of its members. Assigning work is done by
''' the engineerassignwork screen.
''' </summary>
Public Class engineerworkassignclass
End Class
