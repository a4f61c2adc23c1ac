Module VbInquadramenti

    ''' <summary>
    ''' The 1996 classification of the career; ClsCreaTabelle.CreaTabellaInquadro96 builds
    ''' its columns at the start.
    ''' </summary>
    Friend TBInquadro96 As New DataTable("TBInquadro96")

End Module
