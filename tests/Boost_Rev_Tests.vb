''' <summary>
''' Drives the Boost/Rev screen through Main_Form and checks that AR3's curve agrees in the grid, in
''' EM2_AR_Values(2) and on the graph. Column reads a grid column's first six rows, the curve
''' points, as numbers. Drag moves a graph point and raises the graph's point-edit event by
''' reflection. The grid shows seconds while the store holds hundredths, and the expected values
''' show both.
''' </summary>
Public Class Boost_Rev_Tests
    Private Shared Function Grid() As DataGridView
        Return BoostRev_Form.BoostRevDataGridView
    End Function

    Private Shared Function Curve() As ZedGraph.IPointList
        Return BoostRev_Form.zg2.GraphPane.CurveList(0).Points
    End Function

    Private Shared Function Column(ByVal index As Integer) As Double()
        Return Enumerable.Range(0, 6).Select(Function(row) CDbl(Grid()(index, row).Value)).ToArray()
    End Function

    Private Shared Sub Open_Boost_Rev()
        Open_Data()
        Main.Boost_Rev_Button.PerformClick()
    End Sub

    ''' <summary>Drags a point of the curve as ZedGraph does, then tells the screen, as ZedGraph does.</summary>
    Private Shared Sub Drag(ByVal point As Integer, ByVal x As Double, ByVal y As Double)
        Dim graph = BoostRev_Form.zg2
        Curve()(point).X = x
        Curve()(point).Y = y
        ' PointEditEvent is the private field behind the control's point-edit event. If the screen
        ' had not subscribed, GetValue gives Nothing and the call below throws.
        Dim edited = CType(GetType(ZedGraph.ZedGraphControl).GetField("PointEditEvent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(graph), [Delegate])
        edited.DynamicInvoke(graph, graph.GraphPane, graph.GraphPane.CurveList(0), point)
    End Sub

    <Fact>
    Public Sub The_Screen_Shows_The_AR3_Boost_Curve()
        Run(Sub()
                Open_Boost_Rev()
                Assert.Equal({0, 0.75, 1.5, 2.25, 3, 4}, Column(1))
                Assert.Equal({100.0, 200, 300, 400, 500, 600}, Column(2))
                Assert.Equal({4.0, 600.0}, {Curve()(5).X, Curve()(5).Y})
                Assert.Equal({2.5D, 1.5D, 1.5D}, {BoostRev_Form.Boost_Rate_On_Time_Box.Value, BoostRev_Form.Boost_Rate_Off_Time_Box.Value, BoostRev_Form.Boost_Rate_Box.Value})
                Assert.Equal("Trip Rate/ 1Sec", BoostRev_Form.Boost_Rate_Label.Text)
                Assert.Equal("1.25", BoostRev_Form.Regulator_Rev.Text)
                Assert.True(BoostRev_Form.Button1.Enabled And BoostRev_Form.Button2.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub An_Edited_Point_Is_Checked_Stored_Sorted_And_Drawn()
        Run(Sub()
                Open_Boost_Rev()
                ' Row 0's time of 0 becomes 5 s, so that row moves to the end with its 100 psi,
                ' and the store then holds 75 to 500 hundredths.
                Edit(Grid, 1, 0, "5")
                Assert.Equal({0.75, 1.5, 2.25, 3, 4, 5}, Column(1))
                Assert.Equal({200.0, 300, 400, 500, 600, 100}, Column(2))
                Assert.Equal({75.0, 150, 225, 300, 400, 500}, EM2_AR_Values(2).On_Time.Take(6))
                Assert.Equal({5.0, 100.0}, {Curve()(5).X, Curve()(5).Y})
                ' Bad text, a time past 8 s and a pressure past 700 psi put the old value back.
                Edit(Grid, 1, 0, "soon")
                Edit(Grid, 1, 0, "8.5")
                Edit(Grid, 2, 0, "701")
                Assert.Equal({0.75, 200.0}, {CDbl(Grid()(1, 0).Value), CDbl(Grid()(2, 0).Value)})
                Assert.Equal({75.0, 200.0}, {EM2_AR_Values(2).On_Time(0), EM2_AR_Values(2).PSI(0)})
            End Sub)
    End Sub

    <Fact>
    Public Sub A_Dragged_Point_Is_Stored_And_Sorted()
        Run(Sub()
                Open_Boost_Rev()
                ' 5.5 s is stored as 550 hundredths and 350.6 psi as 350, so the pressure is cut
                ' to a whole number. The point then sorts to the end.
                Drag(0, 5.5, 350.6)
                Assert.Equal({75.0, 150, 225, 300, 400, 550}, EM2_AR_Values(2).On_Time.Take(6))
                Assert.Equal({200.0, 300, 400, 500, 600, 350}, EM2_AR_Values(2).PSI.Take(6))
                Assert.Equal({0.75, 1.5, 2.25, 3, 4, 5.5}, Column(1))
                Assert.Equal({5.5, 350.0}, {Curve()(5).X, Curve()(5).Y})
            End Sub)
    End Sub

    <Fact>
    Public Sub A_Point_Dragged_Off_The_Graph_Is_Held_At_Its_Edge()
        Run(Sub()
                Open_Boost_Rev()
                ' Point 2 (1.5 s, 300 psi) dragged to 9 s and 800 psi is held at 8 s and 700 psi
                ' and sorts last. The first point, dragged below zero, is held at 0 and 0.
                Drag(2, 9, 800)
                Assert.Equal({800.0, 700.0}, {EM2_AR_Values(2).On_Time(5), EM2_AR_Values(2).PSI(5)})
                Drag(0, -1, -5)
                Assert.Equal({0.0, 0.0}, {EM2_AR_Values(2).On_Time(0), EM2_AR_Values(2).PSI(0)})
                Assert.Equal({0, 0.75, 2.25, 3, 4, 8}, Column(1))
            End Sub)
    End Sub

    <Fact>
    Public Sub The_Rate_Boxes_Set_The_Boost_Rate()
        Run(Sub()
                Open_Boost_Rev()
                ' Times are stored in hundredths (3.25 becomes 325) and the rate in thousandths
                ' (2.5 becomes 2500). Each goes to its own global and to AR3's slots 6 and 7.
                BoostRev_Form.Boost_Rate_On_Time_Box.Value = 3.25D
                BoostRev_Form.Boost_Rate_Off_Time_Box.Value = 0.5D
                BoostRev_Form.Boost_Rate_Box.Value = 2.5D
                Assert.Equal({325, 50, 2500}, {EM2_Boost_Rate_On_Time, EM2_Boost_Rate_Off_Time, EM2_Boost_Rate})
                Assert.Equal({325.0, 50.0, 2500.0}, {EM2_AR_Values(2).On_Time(6), EM2_AR_Values(2).On_Time(7), EM2_AR_Values(2).PSI(7)})
            End Sub)
    End Sub
End Class
