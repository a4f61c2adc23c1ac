Public Class ClsTassaRegione

End Class
