Module VbStampaFunzioni

    ''' <summary>
    ''' The "no date" sentinel of the whole program: dates at or before it count as not set.
    ''' </summary>
    Friend DataErrata As Date = #1/1/1900#

End Module
