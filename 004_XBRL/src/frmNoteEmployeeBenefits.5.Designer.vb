Partial Class frmNoteEmployeeBenefits
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim TextCellType314 As New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType315 As New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType316 As New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType317 As New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType53 As New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType54 As New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType55 As New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType318 As New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType319 As New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType320 As New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType321 As New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType322 As New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType323 As New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType324 As New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType325 As New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType326 As New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType327 As New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType328 As New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType329 As New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType330 As New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType331 As New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType332 As New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType333 As New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType56 As New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType57 As New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType58 As New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType59 As New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType60 As New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType61 As New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType62 As New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType63 As New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType64 As New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType65 As New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType66 As New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType67 As New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType68 As New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType69 As New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType70 As New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType71 As New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType72 As New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType73 As New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType74 As New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType75 As New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType76 As New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType77 As New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType78 As New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType79 As New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(89, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(89, 0).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(89, 0).Value = "                        ActuarialAssumptionOfExpectedRatesOfSalaryIncreases"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(89, 1).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(89, 1).Tag = "ActuarialAssumptionOfExpectedRatesOfSalaryIncreases"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(89, 2).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(89, 2).Tag = "ActuarialAssumptionOfExpectedRatesOfSalaryIncreases"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(89, 3).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(89, 3).Tag = "ActuarialAssumptionOfExpectedRatesOfSalaryIncreases"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(90, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(90, 0).CellType = TextCellType314
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(90, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(90, 0).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(90, 0).Value = "                        ActuarialAssumptionOfMedicalCostTrendRates"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(90, 1).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(90, 1).Tag = "ActuarialAssumptionOfMedicalCostTrendRates"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(90, 2).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(90, 2).Tag = "ActuarialAssumptionOfMedicalCostTrendRates"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(90, 3).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(90, 3).Tag = "ActuarialAssumptionOfMedicalCostTrendRates"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(91, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(91, 0).CellType = TextCellType315
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(91, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(91, 0).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(91, 0).Value = "                        OtherMaterialActuarialAssumptions"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(91, 1).BackColor = System.Drawing.Color.PeachPuff
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(91, 1).Tag = "OtherMaterialActuarialAssumptions"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(91, 2).BackColor = System.Drawing.Color.PeachPuff
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(91, 2).Tag = "OtherMaterialActuarialAssumptions"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(91, 3).BackColor = System.Drawing.Color.PeachPuff
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(91, 3).Tag = "OtherMaterialActuarialAssumptions"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(92, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(92, 0).CellType = TextCellType316
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(92, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(92, 0).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(92, 0).Value = "                        AssertionOnFutureSalaryIncreases"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(92, 1).Tag = "AssertionOnFutureSalaryIncreases"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(92, 2).Tag = "AssertionOnFutureSalaryIncreases"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(92, 3).Tag = "AssertionOnFutureSalaryIncreases"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(93, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(93, 0).CellType = TextCellType317
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(93, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(93, 0).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(93, 0).Value = "             ExperienceAdjustmentsOnPlanAssetsAndPlanLiabilitiesAbstract"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(93, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType53.MaximumValue = 9999999999999.99R
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(93, 1).CellType = NumberCellType53
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(93, 1).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(93, 1).TabStop = False
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(93, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType54.MaximumValue = 9999999999999.99R
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(93, 2).CellType = NumberCellType54
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(93, 2).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(93, 2).TabStop = False
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(93, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType55.MaximumValue = 9999999999999.99R
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(93, 3).CellType = NumberCellType55
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(93, 3).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(93, 3).TabStop = False
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(94, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(94, 0).CellType = TextCellType318
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(94, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(94, 0).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(94, 0).Value = "                       DefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(94, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(94, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(94, 1).Formula = "R[-77]C"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(94, 1).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(94, 1).TabStop = False
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(94, 1).Tag = "DefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(94, 1).Value = 0
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(94, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(94, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(94, 2).Formula = "R[-77]C"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(94, 2).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(94, 2).TabStop = False
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(94, 2).Tag = "DefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(94, 2).Value = 0
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(94, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(94, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(94, 3).Formula = "R[-77]C"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(94, 3).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(94, 3).TabStop = False
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(94, 3).Tag = "DefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(94, 3).Value = 0
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(95, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(95, 0).CellType = TextCellType319
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(95, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(95, 0).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(95, 0).Value = "                       PlanAssetsAtFairValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(95, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(95, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(95, 1).Formula = "R[-63]C"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(95, 1).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(95, 1).TabStop = False
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(95, 1).Tag = "PlanAssetsAtFairValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(95, 1).Value = 0
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(95, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(95, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(95, 2).Formula = "R[-63]C"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(95, 2).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(95, 2).TabStop = False
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(95, 2).Tag = "PlanAssetsAtFairValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(95, 2).Value = 0
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(95, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(95, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(95, 3).Formula = "R[-63]C"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(95, 3).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(95, 3).TabStop = False
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(95, 3).Tag = "PlanAssetsAtFairValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(95, 3).Value = 0
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(96, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(96, 0).CellType = TextCellType320
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(96, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(96, 0).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(96, 0).Value = "                       SurplusDeficitInPlan"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(96, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(96, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(96, 1).Formula = "-R[-2]C+R[-1]C"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(96, 1).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(96, 1).TabStop = False
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(96, 1).Tag = "SurplusDeficitInPlan"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(96, 1).Value = 0
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(96, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(96, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(96, 2).Formula = "-R[-2]C+R[-1]C"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(96, 2).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(96, 2).TabStop = False
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(96, 2).Tag = "SurplusDeficitInPlan"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(96, 2).Value = 0
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(96, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(96, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(96, 3).Formula = "-R[-2]C+R[-1]C"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(96, 3).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(96, 3).TabStop = False
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(96, 3).Tag = "SurplusDeficitInPlan"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(96, 3).Value = 0
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(97, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(97, 0).CellType = TextCellType321
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(97, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(97, 0).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(97, 0).Value = "                       ExperienceAdjustmentsOnPlanLiabilities"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(97, 1).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(97, 1).Tag = "ExperienceAdjustmentsOnPlanLiabilities"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(97, 2).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(97, 2).Tag = "ExperienceAdjustmentsOnPlanLiabilities"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(97, 3).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(97, 3).Tag = "ExperienceAdjustmentsOnPlanLiabilities"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(98, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(98, 0).CellType = TextCellType322
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(98, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(98, 0).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(98, 0).Value = "                       ExperienceAdjustmentsOnPlanAssets"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(98, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(98, 2).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(98, 2).Tag = "ExperienceAdjustmentsOnPlanAssets"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(98, 3).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(98, 3).Tag = "ExperienceAdjustmentsOnPlanAssets"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(99, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(99, 0).CellType = TextCellType323
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(99, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(99, 0).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(99, 0).Value = "                       PercentageOfExperienceAdjustmentsOnPlanLiabilities"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(99, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(99, 2).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(99, 2).Tag = "PercentageOfExperienceAdjustmentsOnPlanLiabilities"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(99, 3).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(99, 3).Tag = "PercentageOfExperienceAdjustmentsOnPlanLiabilities"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(100, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(100, 0).CellType = TextCellType324
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(100, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(100, 0).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(100, 0).Value = "                       PercentageOfExperienceAdjustmentsOnPlanAssets"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(100, 1).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(100, 1).Tag = "PercentageOfExperienceAdjustmentsOnPlanAssets"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(100, 2).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(100, 2).Tag = "PercentageOfExperienceAdjustmentsOnPlanAssets"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(100, 3).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(100, 3).Tag = "PercentageOfExperienceAdjustmentsOnPlanAssets"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(101, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(101, 0).CellType = TextCellType325
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(101, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(101, 0).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(101, 0).Value = "             EstimateOfContributionsExpectedToBePaidToPlan"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(101, 1).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(101, 1).Tag = "EstimateOfContributionsExpectedToBePaidToPlan"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(101, 2).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(101, 2).Tag = "EstimateOfContributionsExpectedToBePaidToPlan"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(101, 3).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(101, 3).Tag = "EstimateOfContributionsExpectedToBePaidToPlan"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(102, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(102, 0).CellType = TextCellType326
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(102, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(102, 0).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(102, 0).Value = "             EffectOfIncreaseOrDecreaseOfOnePercentagePointInMedicalCos" &
    "tTrendRatesAbstract"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(102, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(102, 1).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(102, 1).TabStop = False
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(102, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(102, 2).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(102, 2).TabStop = False
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(102, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(102, 3).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(102, 3).TabStop = False
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(103, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(103, 0).CellType = TextCellType327
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(103, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(103, 0).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(103, 0).Value = "                       EffectOfIncreaseOfOnePercentagePointAggregateCurrentServi" &
    "ceCostAndInterestCost"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(103, 1).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(103, 1).Tag = "EffectOfIncreaseOfOnePercentagePointAggregateCurrentServiceCostAndInterestCos" &
    "t"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(103, 2).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(103, 2).Tag = "EffectOfIncreaseOfOnePercentagePointAggregateCurrentServiceCostAndInterestCos" &
    "t"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(103, 3).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(103, 3).Tag = "EffectOfIncreaseOfOnePercentagePointAggregateCurrentServiceCostAndInterestCos" &
    "t"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(104, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(104, 0).CellType = TextCellType328
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(104, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(104, 0).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(104, 0).Value = "                       EffectOfDecreaseOfOnePercentagePointAggregateCurrentServi" &
    "ceCostAndInterestCost"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(104, 1).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(104, 1).Tag = "EffectOfDecreaseOfOnePercentagePointAggregateCurrentServiceCostAndInterestCos" &
    "t"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(104, 2).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(104, 2).Tag = "EffectOfDecreaseOfOnePercentagePointAggregateCurrentServiceCostAndInterestCos" &
    "t"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(104, 3).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(104, 3).Tag = "EffectOfDecreaseOfOnePercentagePointAggregateCurrentServiceCostAndInterestCos" &
    "t"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(105, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(105, 0).CellType = TextCellType329
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(105, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(105, 0).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(105, 0).Value = "                       EffectOfIncreaseOfOnePercentagePointAccumulatedPostemploy" &
    "mentBenefitObligationForMedicalCosts"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(105, 1).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(105, 1).Tag = "EffectOfIncreaseOfOnePercentagePointAccumulatedPostemploymentBenefitObligatio" &
    "nForMedicalCosts"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(105, 2).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(105, 2).Tag = "EffectOfIncreaseOfOnePercentagePointAccumulatedPostemploymentBenefitObligatio" &
    "nForMedicalCosts"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(105, 3).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(105, 3).Tag = "EffectOfIncreaseOfOnePercentagePointAccumulatedPostemploymentBenefitObligatio" &
    "nForMedicalCosts"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(106, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(106, 0).CellType = TextCellType330
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(106, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(106, 0).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(106, 0).Value = "                       EffectOfDecreaseOfOnePercentagePointAccumulatedPostemploy" &
    "mentBenefitObligationForMedicalCosts"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(106, 1).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(106, 1).Tag = "EffectOfDecreaseOfOnePercentagePointAccumulatedPostemploymentBenefitObligatio" &
    "nForMedicalCosts"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(106, 2).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(106, 2).Tag = "EffectOfDecreaseOfOnePercentagePointAccumulatedPostemploymentBenefitObligatio" &
    "nForMedicalCosts"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(106, 3).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(106, 3).Tag = "EffectOfDecreaseOfOnePercentagePointAccumulatedPostemploymentBenefitObligatio" &
    "nForMedicalCosts"
        Me.sprEmployeeBenefits_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.sprEmployeeBenefits_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "DisclosureOfDefinedBenefitPlans"
        Me.sprEmployeeBenefits_Sheet1.ColumnHeader.Cells.Get(0, 1).ColumnSpan = 3
        Me.sprEmployeeBenefits_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Disclosure of defined benefit plans"
        Me.sprEmployeeBenefits_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "Foreign defined benefit plans [Member]"
        Me.sprEmployeeBenefits_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "Domestic defined benefit plans [Member]"
        Me.sprEmployeeBenefits_Sheet1.ColumnHeader.Cells.Get(1, 3).Value = "Multi-employer defined benefit plans [Member]"
        Me.sprEmployeeBenefits_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprEmployeeBenefits_Sheet1.ColumnHeader.Rows.Get(1).Height = 38.0!
        Me.sprEmployeeBenefits_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        TextCellType331.MaxLength = 0
        Me.sprEmployeeBenefits_Sheet1.Columns.Get(0).CellType = TextCellType331
        Me.sprEmployeeBenefits_Sheet1.Columns.Get(0).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Columns.Get(0).TabStop = False
        Me.sprEmployeeBenefits_Sheet1.Columns.Get(0).Width = 554.0!
        Me.sprEmployeeBenefits_Sheet1.Columns.Get(1).Label = "Foreign defined benefit plans [Member]"
        Me.sprEmployeeBenefits_Sheet1.Columns.Get(1).Width = 136.0!
        Me.sprEmployeeBenefits_Sheet1.Columns.Get(2).Label = "Domestic defined benefit plans [Member]"
        Me.sprEmployeeBenefits_Sheet1.Columns.Get(2).Width = 118.0!
        Me.sprEmployeeBenefits_Sheet1.Columns.Get(3).Label = "Multi-employer defined benefit plans [Member]"
        Me.sprEmployeeBenefits_Sheet1.Columns.Get(3).Width = 131.0!
        Me.sprEmployeeBenefits_Sheet1.FrozenColumnCount = 1
        Me.sprEmployeeBenefits_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprEmployeeBenefits_Sheet1.PrintInfo.Footer = ""
        Me.sprEmployeeBenefits_Sheet1.PrintInfo.Header = ""
        Me.sprEmployeeBenefits_Sheet1.PrintInfo.JobName = ""
        Me.sprEmployeeBenefits_Sheet1.PrintInfo.Printer = ""
        Me.sprEmployeeBenefits_Sheet1.PrintInfo.ShowShadows = False
        Me.sprEmployeeBenefits_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprEmployeeBenefits_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(0).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(0).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(1).BackColor = System.Drawing.Color.PeachPuff
        TextCellType332.MaxLength = 0
        TextCellType332.Multiline = True
        TextCellType332.WordWrap = True
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(1).CellType = TextCellType332
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(1).Tag = "DescriptionOfAccountingPolicyForDefinedBenefitPlans"
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(2).BackColor = System.Drawing.Color.PeachPuff
        TextCellType333.MaxLength = 0
        TextCellType333.Multiline = True
        TextCellType333.WordWrap = True
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(2).CellType = TextCellType333
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(2).Tag = "DescriptionOfTypeOfPlan"
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(3).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(3).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(4).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType56.MaximumValue = 99999999999999.0R
        NumberCellType56.MinimumValue = -99999999999999.0R
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(4).CellType = NumberCellType56
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(4).Tag = "DefinedBenefitObligationAtPresentValue-Opening"
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(5).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(5).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(5).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(6).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType57.MaximumValue = 99999999999999.0R
        NumberCellType57.MinimumValue = -99999999999999.0R
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(6).CellType = NumberCellType57
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(6).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(6).Tag = "IncreaseDecreaseThroughCurrentServiceCostDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(7).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType58.MaximumValue = 99999999999999.0R
        NumberCellType58.MinimumValue = -99999999999999.0R
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(7).CellType = NumberCellType58
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(7).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(7).Tag = "IncreaseDecreaseThroughInterestCostDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(8).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType59.MaximumValue = 99999999999999.0R
        NumberCellType59.MinimumValue = -99999999999999.0R
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(8).CellType = NumberCellType59
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(8).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(8).Tag = "AmalgamationsDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(9).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType60.MaximumValue = 99999999999999.0R
        NumberCellType60.MinimumValue = -99999999999999.0R
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(9).CellType = NumberCellType60
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(9).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(9).Tag = "DecreaseIncreaseThroughActuarialGainsLossesDefinedBenefitObligationAtPresentValue" &
    ""
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(10).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType61.MaximumValue = 99999999999999.0R
        NumberCellType61.MinimumValue = -99999999999999.0R
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(10).CellType = NumberCellType61
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(10).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(10).Tag = "ContributionsByPlanParticipantsDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(11).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType62.MaximumValue = 99999999999999.0R
        NumberCellType62.MinimumValue = -99999999999999.0R
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(11).CellType = NumberCellType62
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(11).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(11).Tag = "DecreaseThroughBenefitsPaidDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(12).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType63.MaximumValue = 99999999999999.0R
        NumberCellType63.MinimumValue = -99999999999999.0R
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(12).CellType = NumberCellType63
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(12).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(12).Tag = "IncreaseDecreaseThroughPastServiceCostDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(13).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType64.MaximumValue = 99999999999999.0R
        NumberCellType64.MinimumValue = -99999999999999.0R
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(13).CellType = NumberCellType64
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(13).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(13).Height = 23.0!
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(13).Tag = "DecreaseIncreaseThroughCurtailmentsDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(14).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType65.MaximumValue = 99999999999999.0R
        NumberCellType65.MinimumValue = -99999999999999.0R
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(14).CellType = NumberCellType65
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(14).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(14).Tag = "DecreaseIncreaseThroughSettlementsDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(15).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType66.MaximumValue = 99999999999999.0R
        NumberCellType66.MinimumValue = -99999999999999.0R
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(15).CellType = NumberCellType66
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(15).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(15).Tag = "IncreaseDecreaseThroughNetExchangeDifferencesDefinedBenefitObligationAtPresentV" &
    "alue"
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(16).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType67.MaximumValue = 99999999999999.0R
        NumberCellType67.MinimumValue = -99999999999999.0R
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(16).CellType = NumberCellType67
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(16).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(16).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(16).Tag = "ChangesInDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(17).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType68.MaximumValue = 99999999999999.0R
        NumberCellType68.MinimumValue = -99999999999999.0R
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(17).CellType = NumberCellType68
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(17).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(17).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(17).Tag = "DefinedBenefitObligationAtPresentValue-Closing"
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(18).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType69.MaximumValue = 99999999999999.0R
        NumberCellType69.MinimumValue = -99999999999999.0R
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(18).CellType = NumberCellType69
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(18).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(18).Tag = "DefinedBenefitObligationArisingFromWhollyUnfundedPlans"
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(19).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType70.MaximumValue = 99999999999999.0R
        NumberCellType70.MinimumValue = -99999999999999.0R
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(19).CellType = NumberCellType70
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(19).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(19).Tag = "DefinedBenefitObligationArisingFromWhollyOrPartlyFundedPlans"
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(20).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(20).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(20).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(21).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType71.MaximumValue = 99999999999999.0R
        NumberCellType71.MinimumValue = -99999999999999.0R
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(21).CellType = NumberCellType71
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(21).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(21).Tag = "PlanAssetsAtFairValue-Opening"
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(22).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType72.MaximumValue = 99999999999999.0R
        NumberCellType72.MinimumValue = -99999999999999.0R
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(22).CellType = NumberCellType72
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(22).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(22).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(23).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType73.MaximumValue = 99999999999999.0R
        NumberCellType73.MinimumValue = -99999999999999.0R
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(23).CellType = NumberCellType73
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(23).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(23).Tag = "IncreaseDecreaseThroughActuarialGainsLossesPlanAssetsAtFairValue"
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(24).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType74.MaximumValue = 99999999999999.0R
        NumberCellType74.MinimumValue = -99999999999999.0R
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(24).CellType = NumberCellType74
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(24).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(24).Tag = "AmalgamationsPlanAssetsAtFairValue"
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(25).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType75.MaximumValue = 99999999999999.0R
        NumberCellType75.MinimumValue = -99999999999999.0R
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(25).CellType = NumberCellType75
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(25).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(25).Tag = "IncreaseDecreaseThroughExpectedReturnPlanAssetsAtFairValue"
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(26).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType76.MaximumValue = 99999999999999.0R
        NumberCellType76.MinimumValue = -99999999999999.0R
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(26).CellType = NumberCellType76
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(26).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(26).Tag = "DecreaseThroughBenefitsPaidPlanAssetsAtFairValue"
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(27).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType77.MaximumValue = 99999999999999.0R
        NumberCellType77.MinimumValue = -99999999999999.0R
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(27).CellType = NumberCellType77
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(27).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(27).Tag = "IncreaseDecreaseThroughContributionsByPlanParticipantsPlanAssetsAtFairValue"
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(28).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType78.MaximumValue = 99999999999999.0R
        NumberCellType78.MinimumValue = -99999999999999.0R
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(28).CellType = NumberCellType78
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(28).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(28).Tag = "IncreaseDecreaseThroughContributionsByEmployerPlanAssetsAtFairValue"
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(29).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType79.MaximumValue = 99999999999999.0R
        NumberCellType79.MinimumValue = -99999999999999.0R
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(29).CellType = NumberCellType79
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(29).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub

End Class
