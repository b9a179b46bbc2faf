''' <summary>
''' Holds one program-wide Boolean flag, reachable anywhere without qualifying the module name.
''' </summary>
Module Module1
  Public SD As Boolean
End Module
