Imports fertilizer_calc

''' <summary>
''' The rules the requirement calculation (fertilizer_1.calc_requirements) and the fertilizer rates
''' (Button3b_Click) rest on, seen through the program's grids.
''' </summary>
<Collection("program")>
Public Class RuleTests
    ''' <summary>The last dgv1 row (N, P, K need) after ▶ with these soil values.</summary>
    Private Function Need(f As all_forms, strategy As Integer, pSoil As Integer, kSoil As Integer, Optional texture As Integer = 2) As Integer()
        ' row is assigned inside the lambda and read only after OnUi returns, so the CInt calls
        ' below depend on OnUi having run the lambda by then; CInt throws if a cell is not
        ' numeric.
        Dim row As String() = Nothing
        OnUi(Sub()
                 f.soil_type_num_cb.SelectedIndex = texture
                 Requirements(f, pSoil, kSoil, strategy)
                 row = Rows(f.dgv1).Last()
             End Sub)
        ' Columns 2, 3 and 4 of the last dgv1 row hold the N, P and K need, returned in that
        ' order, so callers use index 1 for P and 2 for K.
        Return {CInt(row(2)), CInt(row(3)), CInt(row(4))}
    End Function

    <Fact>
    Public Sub PhosphorusAndPotassiumFollowStrategyAndSoilThresholds()
        Dim f = StartForm()
        OnUi(Sub() AddCrops(f, "Wheat 7000"))
        ' Strategy 4 at P 10 and K 100 is the removal baseline that the later P and K results are
        ' compared against.
        Dim removal = Need(f, 4, 10, 100)
        Assert.True(removal(1) > 0 AndAlso removal(2) > 0)
        ' Sufficiency: nothing above the target, a build-up dose below it.
        Assert.Equal({0, 0}, Need(f, 1, 30, 200).Skip(1))
        ' With strategy 1 and soil P 5, below the target, the P dose must be positive.
        Assert.True(Need(f, 1, 5, 100)(1) > 0)
        ' Build-up and maintenance on loam (targets 10 and 12 mg P/kg): more than the removal
        ' below the target, the removal up to twice the target, half of it above.
        Assert.True(Need(f, 2, 5, 100)(1) > removal(1))
        ' Soil P 11 lies between the loam targets of 10 and 12, so the dose must equal the removal
        ' exactly.
        Assert.Equal(removal(1), Need(f, 2, 11, 100)(1))
        ' Soil P 25 is above twice the 12 target (24), so the dose is half the removal; the ±1
        ' band allows for rounding, e.g. a removal of 40 accepts 19 to 21.
        Assert.InRange(Need(f, 2, 25, 100)(1), removal(1) \ 2 - 1, removal(1) \ 2 + 1)
        ' At the same soil P 11, strategy 3 must give more than the removal, unlike strategy 2.
        Assert.True(Need(f, 3, 11, 100)(1) > removal(1))
        ' K well supplied: half the removal on loam, none on clay.
        Assert.InRange(Need(f, 2, 25, 350)(2), removal(2) \ 2 - 1, removal(2) \ 2 + 1)
        ' Texture index 5 is the clay case; every other call here uses the default index 2.
        Assert.Equal(0, Need(f, 2, 25, 350, 5)(2))
    End Sub

    <Fact>
    Public Sub NitrogenFixationFallsOnSoilsRichInOrganicMatter()
        ' Each crop gets a fresh form, so the Pea rows never mix with the Wheat rows.
        For Each crop In {"Pea 5000", "Wheat 7000"}
            Dim f = StartForm()
            OnUi(Sub() AddCrops(f, crop))
            OnUi(Sub() f.OrgMat.Value = 2.5D)
            Dim poorSoil = Need(f, 2, 10, 100)(0)
            OnUi(Sub() f.OrgMat.Value = 4)
            Dim richSoil = Need(f, 2, 10, 100)(0)
            ' Only the legume's N need may depend on organic matter; wheat must give the same
            ' figure at 2.5 and 4.
            If crop.StartsWith("Pea") Then
                Assert.True(richSoil > poorSoil, "a legume fixes less N on a soil rich in organic matter")
            Else
                Assert.Equal(poorSoil, richSoil)
            End If
        Next
    End Sub

    <Fact>
    Public Sub BurntResiduesGiveTheNextCropNoNitrogen()
        Dim f = StartForm()
        ' Wheat is row 0 of Crop_info and maize follows it, so the wheat residue setting can
        ' affect the maize row.
        OnUi(Sub() AddCrops(f, "Wheat 7000", "Maize 9000"))
        ' Only the recalculation is wanted here; the returned last row is ignored.
        Need(f, 2, 10, 100)
        Dim before = Rows(f.dgv1).Select(Function(r) CInt(r(2))).ToArray()
        ' Crop_info(9, 0) is column 9 of the wheat row, the setting this test links to burnt
        ' residues.
        OnUi(Sub() f.Crop_info(9, 0).Value = True)
        Need(f, 2, 10, 100)
        ' dgv1 keeps earlier rows after each ▶, so the second run's two rows start at index 2 and
        ' the third run's at index 4.
        Dim after = Rows(f.dgv1).Skip(2).Select(Function(r) CInt(r(2))).ToArray()
        Assert.Equal(before(0), after(0))
        Assert.True(after(1) > before(1), "maize gets no N from the burnt wheat straw")
        OnUi(Sub() f.Crop_info(9, 0).Value = False)
        Need(f, 2, 10, 100)
        ' Clearing the flag must restore the original N figures, so the toggle leaves no lasting
        ' effect.
        Assert.Equal(before, Rows(f.dgv1).Skip(4).Select(Function(r) CInt(r(2))).ToArray())
    End Sub

    <Fact>
    Public Sub ARotationOfTenCrops()
        Dim f = StartForm()
        OnUi(Sub()
                 AddCrops(f, "Wheat 7000", "Maize 9000", "Barley 6000", "Rice 6000", "Soybean 3000",
                          "Pea 4000", "Alfalfa 10000", "Sunflower 3000", "Potato 40000", "Apple 30000 10")
                 Requirements(f, 10, 100, 2)
                 ' Ten crops must give exactly ten dgv1 rows; the assertion runs inside the OnUi
                 ' lambda.
                 Assert.Equal(10, Rows(f.dgv1).Length)
             End Sub)
    End Sub

    ''' <summary>Volatilisation, denitrification, leaching, total N loss and lime for wheat.</summary>
    Private Function Losses(product As String, Optional ph As Integer = 7, Optional cec As Integer = 80,
                            Optional tillage As Boolean = True, Optional incorporated As Boolean = False,
                            Optional texture As Integer = 2, Optional surfaceAgain As Boolean = False) As Integer()
        Dim f = StartForm()
        Dim row As String() = Nothing
        Dim lime As String = Nothing
        OnUi(Sub()
                 AddCrops(f, "Wheat 7000")
                 f.soil_type_num_cb.SelectedIndex = texture
                 f.ph_nad.Value = ph
                 f.CEC_nad.Value = cec
                 f.CheckBox1.Checked = tillage
                 ' Requirements must be computed before the product is chosen and Button3b is
                 ' clicked, since the rates are based on them.
                 Requirements(f, 10, 100, 2)
                 f.ComboBox_fertilizers.SelectedItem = product
                 f.fert_info(8, 0).Value = incorporated
                 f.Button3b.PerformClick()
                 ' The second click, with incorporation cleared, must replace the first result;
                 ' only the last dgv4 row is read afterwards.
                 If surfaceAgain Then
                     f.fert_info(8, 0).Value = False
                     f.TabControl1.SelectedIndex = 1
                     f.Button3b.PerformClick()
                 End If
                 row = Rows(f.dgv4).Last()
                 lime = Rows(f.dgv6).Last()(0)
             End Sub)
        ' Columns 1 to 4 of the last dgv4 row are returned at indexes 0 to 3, and the lime cell
        ' from dgv6 is returned at index 4.
        Return {CInt(row(1)), CInt(row(2)), CInt(row(3)), CInt(row(4)), CInt(lime)}
    End Function

    <Fact>
    Public Sub NitrogenLossesAndLimeFollowProductSoilAndTillage()
        Dim urea = Losses("Urea")
        Assert.True(urea.Take(3).All(Function(v) v > 0))
        ' The three losses must add up to the total within ±1, which allows for each value being
        ' rounded on its own.
        Assert.InRange(urea(0) + urea(1) + urea(2), urea(3) - 1, urea(3) + 1)
        Assert.True(Losses("Urea", incorporated:=True)(0) < urea(0), "incorporation cuts volatilisation")
        ' Clicking again on the surface must give the same figures as a plain surface application.
        Assert.Equal(urea, Losses("Urea", incorporated:=True, surfaceAgain:=True))
        Assert.True(Losses("Urea", ph:=8)(0) > urea(0), "volatilisation rises above pH 7")
        Dim highCec = Losses("Urea", cec:=300)(0)
        Assert.True(highCec < urea(0))
        ' CEC 175 lies between 80 and 300, so its volatilisation must fall between the two
        ' results.
        Assert.InRange(Losses("Urea", cec:=175)(0), highCec, urea(0))
        ' On a poorly drained clay, where denitrification is largest and nothing leaches.
        Dim clay = Losses("Urea", texture:=5)
        Assert.Equal(0, clay(2))
        Assert.True(Losses("Urea", texture:=5, tillage:=False)(1) > clay(1), "denitrification is higher without tillage")
        Assert.True(Losses("Ammonium nitrate")(0) < urea(0), "nitrate volatilises less than urea")
        Assert.True(Losses("Ammonium sulfate")(4) > Losses("Calcium ammonium nitrate")(4), "an acidifying product needs more lime")
    End Sub

    <Fact>
    Public Sub CompoundsOfTypes4To6AreToppedUpWithStraights()
        Dim f = StartForm()
        OnUi(Sub()
                 AddCrops(f, "Wheat 7000", "Soybean 3000")
                 Requirements(f, 10, 100, 2)
                 ' Wheat and soybean are offered three straights and one compound.
                 Rates(f, "Ammonium nitrate", "Triple superphosphate", "Potassium chloride", "Diammonium phosphate")
                 Dim result = Rows(f.DataGridView_result)
                 Assert.Equal("Ammonium nitrate", result(0)(3))
                 ' Cells 3 and 4 of the second result row must be empty, and dgv4 row 1 must show
                 ' no losses.
                 Assert.Equal({"", ""}, result(1).Skip(3).Take(2))
                 Assert.Equal({"0", "0", "0", "0"}, Rows(f.dgv4)(1).Skip(1))
             End Sub)
        ' Each offer pairs Ammonium nitrate or Potassium nitrate with a P source, and each is run
        ' on a fresh maize form.
        For Each offer In {({"Ammonium nitrate", "PK 0-20-20"}), ({"Potassium nitrate", "Triple superphosphate"})}
            f = StartForm()
            OnUi(Sub()
                     AddCrops(f, "Maize 9000")
                     Requirements(f, 10, 100, 2)
                     Rates(f, offer)
                     Dim result = Rows(f.DataGridView_result)(0)
                     ' PK 0-20-20 must be the chosen product exactly when it is offered.
                     Assert.Equal(offer(1) = "PK 0-20-20", result(1) = "PK 0-20-20")
                     Assert.True(CInt(result(2)) > 0)
                     ' The other straight must appear in the row, since it tops up the chosen
                     ' product.
                     Assert.Contains(If(result(1) = "PK 0-20-20", "Ammonium nitrate", "Triple superphosphate"), result)
                 End Sub)
        Next
    End Sub
End Class
