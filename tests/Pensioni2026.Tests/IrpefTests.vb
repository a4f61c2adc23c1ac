Imports CNPensIr_26

Public Class IrpefTests
    Shared ReadOnly Tabelle As New ClsTabelleIRPEF

    Private Shared Function Buonuscita(Data As Date, Riferimento As Decimal) As ClsTasseBuonuscita
        Dim Tasse As New ClsTasseBuonuscita With {.DataCalcolo = Data, .ImportoRiferimento = Riferimento,
            .ImportoBuonuscita = 80000, .ImponibileIrpefBuonuscita = 50000, .DebitoOpera = 1000}
        Assert.True(Tasse.Calcola())
        Return Tasse
    End Function

    <Fact>
    Public Sub TfsTaxFollowsTheBracketsOf2026()
        Dim Tasse = Buonuscita(#6/1/2026#, 60000)
        Assert.Equal(43.0F, Tasse.PercMax)
        Assert.Equal(30.0F, Tasse.PercMed)
        Assert.Equal(15000D, Tasse.ImportoIrpefTFS)
        Assert.Equal(64000D, Tasse.ImportoTFSNetto)
    End Sub
End Class
