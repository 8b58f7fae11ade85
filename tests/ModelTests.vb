''' <summary>
''' Checks the numeric routines apart from the forms by calling them with fixed arguments and
''' comparing returned values or module arrays to expected numbers.
''' </summary>
Public Class ModelTests
    <Fact>
    Sub SingleAndMultiCoreGaussianModelsAgree()
        gaussianmodel(120, 4, 3.5, 38.2, 50, 40, 10, 15, 20)
        ' Copies are needed because gaussianmodel_MP refills the same module arrays.
        Dim singleCore As Double()() = {concSO2.Clone(), concNO2.Clone(), concH2S.Clone(), concp1.Clone(), concp2.Clone(), concp3.Clone()}
        ' Clearing concSO2 forces the second model to write every value itself.
        Array.Clear(concSO2, 0, concSO2.Length)
        gaussianmodel_MP(120, 4, 3.5, 38.2, 50, 40, 10, 15, 20)
        Dim multi As Double()() = {concSO2, concNO2, concH2S, concp1, concp2, concp3}
        For p = 0 To 5
            Assert.Equal(singleCore(p), multi(p))
        Next
        Assert.True(concSO2(1000) > 0)
    End Sub

    <Fact>
    Sub PlumeRiseTakesColdNeutralAndStableBranches()
        Tstack = 30
        Assert.Equal(2.639, deltaH(3600, 30, 20, 1, 10, 5, 3), 3)
        Tstack = 150
        Assert.Equal(25.662, deltaH(3600, 150, 20, 1, 10, 5, 3), 3)
        Assert.Equal(48.521, deltaH(3600, 150, 20, 1, 10, 5, 4), 3)
        Assert.Equal(31.958, deltaH(3600, 150, 20, 1, 10, 5, 5), 3)
        ' A sixth argument of 1 or 0 yields the same rise.
        Assert.Equal(deltaH(3600, 150, 20, 1, 10, 1, 3), deltaH(3600, 150, 20, 1, 10, 0, 3))
    End Sub

    <Fact>
    Sub TipLossIsZeroOnlyAtEqualDiameters()
        ' With equal diameters there is no loss.
        Assert.Equal(0.0, orifice(2, 2, 1, 3600))
        Assert.Equal(2.111, orifice(2, 1, 1, 3600), 3)
    End Sub
End Class
