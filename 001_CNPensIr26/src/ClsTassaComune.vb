''' <summary>
''' Public class with no members of its own, so instances carry only Object's behaviour.
''' </summary>
Public Class ClsTassaComune
End Class
