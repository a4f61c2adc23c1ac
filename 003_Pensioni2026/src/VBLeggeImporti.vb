Module VBLeggeImporti

    ''' <summary>
    ''' Weekly hours of the role, from TabMansione; 0 for an unknown role.
    ''' </summary>
    Friend Function Oremansione(ByVal CodiceMansione As Integer) As Integer
        Dim Ore As Integer = 0
        TrovaDatiMansione(CodiceMansione, , Ore)
        Return Ore
    End Function

End Module
