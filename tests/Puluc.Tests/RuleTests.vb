''' <summary>
''' Tests of the rule helpers. They cover DetermineProfit's scores, SortPossiblesMoves'
''' highest-first order including Nothing and duplicates, and the search for free prisoner cells per
''' column for each colour. They also cover GetPawnInx, which returns a pawn index and sets
''' CellPopulationColor as it goes.
''' </summary>
Public Class RuleTests
    <Fact>
    Public Sub ProfitCountsTheDistanceThePawnsOfTheColumnAndTheLeaveFromHome()
        Run(Sub(F)
                SetUpNewGame()
                ' Expected profits are written as sums of distance hundreds and thousands, such as
                ' 300 + 1000 for pawn 0 leaving home for G5.
                Assert.Equal(300 + 1000, DetermineProfit(0, -1, F.pb_G5))
                Pawns(0).MyCurrentLocation = F.pb_F5
                Pawns(5).MyCurrentLocation = F.pb_E5
                Pawns(6).MyCurrentLocation = F.pb_E4
                Assert.Equal(500 + 2 * 1000, DetermineProfit(0, 5, F.pb_E5))
                CurrentPlayer = 1
                Assert.Equal(400 + 1000, DetermineProfit(7, -1, F.pb_D5))
            End Sub)
    End Sub

    <Fact>
    Public Sub MovesAreSortedHighestProfitFirst()
        ' Nothing stays Nothing, and the sort is descending and keeps equal profits.
        PossibleMoves = Nothing
        SortPossiblesMoves()
        Assert.Null(PossibleMoves)
        PossibleMoves = {100, 1000000, 300, 2500, 1300, 300}.Select(Function(p) New PossibleMovesRecord With {.Profit = p}).ToArray()
        SortPossiblesMoves()
        Assert.Equal({1000000, 2500, 1300, 300, 300, 100}, PossibleMoves.Select(Function(m) m.Profit))
    End Sub

    <Fact>
    Public Sub PrisonersTakeTheFirstFreeCellFromTheCorridorOutward()
        Run(Sub(F)
                SetUpNewGame()
                ' Red prisoners in column C take C6 first and then C7 once C6 is occupied. Green
                ' prisoners take C4 and then go down to C1; with all four occupied, the result is
                ' Nothing.
                Assert.Equal(F.pb_C6, GetFreeRedcell("C"))
                F.pb_C6.Tag = "pb_red_home1"
                Assert.Equal(F.pb_C7, GetFreeRedcell("C"))
                Assert.Equal(F.pb_C4, GetFreeGreenCell("C"))
                For Each Cell In {F.pb_C4, F.pb_C3, F.pb_C2, F.pb_C1}
                    Cell.Tag = "pb_green_home1"
                Next
                Assert.Null(GetFreeGreenCell("C"))
            End Sub)
    End Sub

    <Fact>
    Public Sub PawnIndexNamesThePawnOnACellAndItsColour()
        Run(Sub(F)
                ' An empty cell gives -1 and sets the colour to "none".
                Assert.Equal(5, GetPawnInx(F.pb_green_home1))
                Assert.Equal("Green", CellPopulationColor)
                Assert.Equal(-1, GetPawnInx(F.pb_E5))
                Assert.Equal("none", CellPopulationColor)
            End Sub)
    End Sub
End Class
