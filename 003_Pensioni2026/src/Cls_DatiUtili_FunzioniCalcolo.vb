''' <summary>
''' Band totals of Cls_DatiUtili_TotaleGiorni plus the split of a period into the legal bands.
''' </summary>
Public Class Cls_DatiUtili_FunzioniCalcolo
    Inherits Cls_DatiUtili_TotaleGiorni

    ''' <summary>
    ''' Splits the period of Anni, Mesi and Giorni (360-day year) that starts on DataInizio into
    ''' the bands up to 1992, 1993-94, 1995, 1996-97, 1998-2011 and from 2012, and puts the days
    ''' of each into Me.GiorniTot_*. The period comes back normalised: 14 months become 1 year 2
    ''' months. Example: 10 years from 01/09/1990 give 840 days to 1992, 720 to 1993-94, 360 to
    ''' 1995, 720 to 1996-97 and 960 to 1998-2011.
    ''' </summary>
    Friend Sub CalcolaPeriodiDaGiornitot(ByVal DataInizio As Date, ByRef Anni As Integer, ByRef Mesi As Integer, ByRef Giorni As Integer)
        GiorniTot_IN_92 = 0
        GiorniTot_93_94 = 0
        GiorniTot_95_95 = 0
        GiorniTot_96_97 = 0
        GiorniTot_98_11 = 0
        GiorniTot_12_FI = 0
        GiorniTot_93_95 = 0

        Dim GiorniResidui As Integer = (Anni * 360) + (Mesi * 30) + Giorni
        If GiorniResidui <= 0 Or DataInizio <= DataErrata Then Exit Sub
        DividiGiorni(GiorniResidui, Anni, Mesi, Giorni)

        Dim FineFasce() As Date = {#12/31/1992#, #12/31/1994#, #12/31/1995#, #12/31/1997#, #12/31/2011#}
        Dim GiorniFasce(5) As Integer
        Dim DataCorrente As Date = DataInizio

        For MyInd As Integer = 0 To FineFasce.Length - 1
            If GiorniResidui <= 0 Then Exit For
            If DataCorrente > FineFasce(MyInd) Then Continue For
            Dim AnniFascia, MesiFascia, GiorniFascia, GiorniFascia_Tot As Integer
            ' Days from the current date to the end of the band, both counted.
            CalcDiffDate(DataCorrente, FineFasce(MyInd), AnniFascia, MesiFascia, GiorniFascia, True, GiorniFascia_Tot)
            GiorniFasce(MyInd) = Math.Min(GiorniResidui, GiorniFascia_Tot)
            GiorniResidui -= GiorniFasce(MyInd)
            DataCorrente = FineFasce(MyInd).AddDays(1)
        Next
        ' What is left falls after 2011.
        GiorniFasce(5) = GiorniResidui

        GiorniTot_IN_92 = GiorniFasce(0)
        GiorniTot_93_94 = GiorniFasce(1)
        GiorniTot_95_95 = GiorniFasce(2)
        GiorniTot_96_97 = GiorniFasce(3)
        GiorniTot_98_11 = GiorniFasce(4)
        GiorniTot_12_FI = GiorniFasce(5)
        GiorniTot_93_95 = GiorniTot_93_94 + GiorniTot_95_95
    End Sub
End Class
