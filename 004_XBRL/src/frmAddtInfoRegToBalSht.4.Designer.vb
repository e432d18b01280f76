Partial Class frmAddtInfoRegToBalSht
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim MaskCellType10 As FarPoint.Win.Spread.CellType.MaskCellType = New FarPoint.Win.Spread.CellType.MaskCellType()
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(6).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(7).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(8).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(9).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(10).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(11).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(12).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(13).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(14).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(15).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(15).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(16).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(17).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(17).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(18).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(18).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(19).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(19).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(20).Height = 27.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(20).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(21).Height = 21.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(22).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(22).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(23).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(23).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(24).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(24).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(25).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(25).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(26).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(26).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(27).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(27).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(28).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(28).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(29).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(29).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(29).Visible = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(30).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(30).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(31).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(31).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(32).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(32).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(33).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(33).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(34).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(34).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(35).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(35).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(36).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(36).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(37).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(37).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(38).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(38).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(39).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(39).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(40).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(40).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(41).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(41).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(42).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(42).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(43).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(43).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(44).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(44).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(45).Height = 22.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(46).Height = 23.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(47).Height = 19.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(48).Height = 19.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(49).Height = 20.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(50).Height = 23.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(51).Height = 19.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(52).Height = 19.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(53).Height = 19.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(54).Height = 19.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(55).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(55).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(56).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(56).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(57).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(57).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(58).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(58).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(59).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(59).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(60).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(60).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(61).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(61).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(62).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(62).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(63).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(63).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(64).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(64).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(65).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(65).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(66).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(66).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(67).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(67).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(68).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(68).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(69).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(69).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(70).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(70).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(71).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(71).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(72).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(72).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(73).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(73).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(74).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(74).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(75).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(75).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(76).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(76).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(77).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(77).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(78).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(78).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(79).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(79).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(80).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(80).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(81).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(81).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(82).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(82).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(83).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(83).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(84).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(84).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(85).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(85).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(86).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(86).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(87).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(87).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(88).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(88).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(89).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(89).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(90).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(90).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(91).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(91).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(92).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(92).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(93).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(93).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(94).Height = 21.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(95).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(95).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(96).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(96).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(97).Height = 21.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(98).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(98).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(99).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(99).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(100).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(100).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(101).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(101).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(102).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(102).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(103).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(103).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(104).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(104).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(105).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(105).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(106).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(106).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(107).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(107).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(108).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(108).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(109).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(109).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(110).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(110).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(111).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(111).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(112).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(112).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(113).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(113).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(114).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(114).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(115).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(115).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(116).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(116).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(117).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(117).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(118).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(118).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(119).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(119).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(120).Height = 20.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(120).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(121).Height = 23.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(121).Locked = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(122).Height = 22.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(122).Locked = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(123).Height = 24.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(123).Locked = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(124).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(124).Locked = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(125).Height = 23.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(125).Locked = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(126).Height = 25.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(126).Locked = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(127).Height = 24.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(127).Locked = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(128).Height = 21.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(128).Locked = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(129).Height = 21.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(129).Locked = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(130).Height = 22.0!
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.Rows.Get(130).Locked = False
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprAdditionalInfoRelBaSheet1_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprAdditionalInfoRelBaSheet1.SetViewportLeftColumn(0, 0, 1)
        Me.sprAdditionalInfoRelBaSheet1.SetActiveViewport(0, 0, -1)
        '
        'grpMSMED
        '
        Me.grpMSMED.Controls.Add(Me.btnValidateDataPrintMSMED)
        Me.grpMSMED.Controls.Add(Me.btnDeleteMSMED)
        Me.grpMSMED.Controls.Add(Me.Label1)
        Me.grpMSMED.Controls.Add(Me.btnPreviewPrintMSMED)
        Me.grpMSMED.Controls.Add(Me.btnCloseMSMED)
        Me.grpMSMED.Controls.Add(Me.btnSaveMSMED)
        Me.grpMSMED.Controls.Add(Me.lblFY2)
        Me.grpMSMED.Controls.Add(Me.Label11)
        Me.grpMSMED.Controls.Add(Me.sprMSMED)
        Me.grpMSMED.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMSMED.ForeColor = System.Drawing.Color.Maroon
        Me.grpMSMED.Location = New System.Drawing.Point(807, 567)
        Me.grpMSMED.Name = "grpMSMED"
        Me.grpMSMED.Size = New System.Drawing.Size(205, 21)
        Me.grpMSMED.TabIndex = 4
        Me.grpMSMED.TabStop = False
        Me.grpMSMED.Text = "Details of disclosures required under MSMED Act 2006 "
        Me.grpMSMED.Visible = False
        '
        'btnValidateDataPrintMSMED
        '
        Me.btnValidateDataPrintMSMED.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidateDataPrintMSMED.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnValidateDataPrintMSMED.ForeColor = System.Drawing.Color.Black
        Me.btnValidateDataPrintMSMED.Location = New System.Drawing.Point(614, 311)
        Me.btnValidateDataPrintMSMED.Name = "btnValidateDataPrintMSMED"
        Me.btnValidateDataPrintMSMED.Size = New System.Drawing.Size(140, 26)
        Me.btnValidateDataPrintMSMED.TabIndex = 15
        Me.btnValidateDataPrintMSMED.Text = "&Validate Data"
        Me.btnValidateDataPrintMSMED.UseVisualStyleBackColor = True
        Me.btnValidateDataPrintMSMED.Visible = False
        '
        'btnDeleteMSMED
        '
        Me.btnDeleteMSMED.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteMSMED.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteMSMED.ForeColor = System.Drawing.Color.Black
        Me.btnDeleteMSMED.Location = New System.Drawing.Point(478, 311)
        Me.btnDeleteMSMED.Name = "btnDeleteMSMED"
        Me.btnDeleteMSMED.Size = New System.Drawing.Size(63, 26)
        Me.btnDeleteMSMED.TabIndex = 14
        Me.btnDeleteMSMED.Text = "&Delete"
        Me.btnDeleteMSMED.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 288)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(295, 15)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Note : The Fields with * are Mandatory Fields"
        '
        'btnPreviewPrintMSMED
        '
        Me.btnPreviewPrintMSMED.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewPrintMSMED.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreviewPrintMSMED.ForeColor = System.Drawing.Color.Black
        Me.btnPreviewPrintMSMED.Location = New System.Drawing.Point(332, 311)
        Me.btnPreviewPrintMSMED.Name = "btnPreviewPrintMSMED"
        Me.btnPreviewPrintMSMED.Size = New System.Drawing.Size(140, 26)
        Me.btnPreviewPrintMSMED.TabIndex = 12
        Me.btnPreviewPrintMSMED.Text = "&Preview/Print"
        Me.btnPreviewPrintMSMED.UseVisualStyleBackColor = True
        '
        'btnCloseMSMED
        '
        Me.btnCloseMSMED.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseMSMED.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseMSMED.ForeColor = System.Drawing.Color.Black
        Me.btnCloseMSMED.Location = New System.Drawing.Point(546, 311)
        Me.btnCloseMSMED.Name = "btnCloseMSMED"
        Me.btnCloseMSMED.Size = New System.Drawing.Size(63, 26)
        Me.btnCloseMSMED.TabIndex = 11
        Me.btnCloseMSMED.Text = "&Close"
        Me.btnCloseMSMED.UseVisualStyleBackColor = True
        '
        'btnSaveMSMED
        '
        Me.btnSaveMSMED.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveMSMED.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveMSMED.ForeColor = System.Drawing.Color.Black
        Me.btnSaveMSMED.Location = New System.Drawing.Point(187, 311)
        Me.btnSaveMSMED.Name = "btnSaveMSMED"
        Me.btnSaveMSMED.Size = New System.Drawing.Size(140, 26)
        Me.btnSaveMSMED.TabIndex = 10
        Me.btnSaveMSMED.Text = "&Save Details MSMED"
        Me.btnSaveMSMED.UseVisualStyleBackColor = True
        '
        'lblFY2
        '
        Me.lblFY2.ForeColor = System.Drawing.Color.Maroon
        Me.lblFY2.Location = New System.Drawing.Point(132, 22)
        Me.lblFY2.Name = "lblFY2"
        Me.lblFY2.Size = New System.Drawing.Size(144, 13)
        Me.lblFY2.TabIndex = 9
        Me.lblFY2.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(16, 21)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(99, 15)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "Financial Year"
        Me.Label11.Visible = False
        '
        'sprMSMED
        '
        Me.sprMSMED.About = "3.0.2004.2005"
        Me.sprMSMED.AccessibleDescription = "sprMSMED, Sheet1, Row 0, Column 0, "
        Me.sprMSMED.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprMSMED.ContextMenuStrip = Me.ContextMenuStrip2
        Me.sprMSMED.EditModeReplace = True
        Me.sprMSMED.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprMSMED.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprMSMED.Location = New System.Drawing.Point(8, 41)
        Me.sprMSMED.Name = "sprMSMED"
        Me.sprMSMED.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprMSMED.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprMSMED_Sheet1})
        Me.sprMSMED.Size = New System.Drawing.Size(993, 238)
        Me.sprMSMED.TabIndex = 2
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprMSMED.TextTipAppearance = TipAppearance1
        Me.sprMSMED.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(134, 26)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(133, 22)
        Me.ToolStripMenuItem1.Text = "Delete Row"
        '
        'sprMSMED_Sheet1
        '
        Me.sprMSMED_Sheet1.Reset()
        Me.sprMSMED_Sheet1.SheetName = "Sheet1"
        Me.sprMSMED_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprMSMED_Sheet1.ColumnCount = 11
        Me.sprMSMED_Sheet1.ColumnHeader.RowCount = 2
        Me.sprMSMED_Sheet1.RowCount = 7
        Me.sprMSMED_Sheet1.Cells.Get(0, 0).Tag = "PrincipalDueRemainingUnpaid"
        Me.sprMSMED_Sheet1.Cells.Get(0, 1).Tag = "InterestDueRemainingUnpaid"
        Me.sprMSMED_Sheet1.Cells.Get(0, 2).Formula = "RC[-2]+RC[-1]"
        Me.sprMSMED_Sheet1.Cells.Get(0, 2).Tag = "PrincipalAndInterestDueRemainingUnpaid"
        Me.sprMSMED_Sheet1.Cells.Get(0, 2).Value = 0
        Me.sprMSMED_Sheet1.Cells.Get(0, 3).Tag = "AmountOfInterestPaidUnderMSMEDAct2006"
        Me.sprMSMED_Sheet1.Cells.Get(0, 4).Tag = "AmountOfPaymentsMadeToSupplierBeyondDueDateDuringYear"
        Me.sprMSMED_Sheet1.Cells.Get(0, 5).Tag = "AmountOfInterestDueAndPayableForPeriod"
        Me.sprMSMED_Sheet1.Cells.Get(0, 6).Tag = "AmountOfInterestAccruedAndRemainingUnpaidAtEndOfAccountingYear"
        Me.sprMSMED_Sheet1.Cells.Get(0, 7).Tag = "AmountOfFurtherInterestDueAndPayableEvenInSucceedingYear"
        Me.sprMSMED_Sheet1.Cells.Get(0, 8).Tag = "MaximumAmountOutstandingForPeriodFromMicroSmallMediumEnterprises"
        Me.sprMSMED_Sheet1.Cells.Get(0, 9).Tag = "NameSupplierBeingMicroSmallMediumEnterprises"
        Me.sprMSMED_Sheet1.Cells.Get(0, 10).Tag = "CINOfMicroSmallAndMediumEnterprise"
        Me.sprMSMED_Sheet1.Cells.Get(1, 0).Tag = "PrincipalDueRemainingUnpaid"
        Me.sprMSMED_Sheet1.Cells.Get(1, 1).Tag = "InterestDueRemainingUnpaid"
        Me.sprMSMED_Sheet1.Cells.Get(1, 2).Formula = "RC[-2]+RC[-1]"
        Me.sprMSMED_Sheet1.Cells.Get(1, 2).Tag = "PrincipalAndInterestDueRemainingUnpaid"
        Me.sprMSMED_Sheet1.Cells.Get(1, 2).Value = 0
        Me.sprMSMED_Sheet1.Cells.Get(1, 3).Tag = "AmountOfInterestPaidUnderMSMEDAct2006"
        Me.sprMSMED_Sheet1.Cells.Get(1, 4).Tag = "AmountOfPaymentsMadeToSupplierBeyondDueDateDuringYear"
        Me.sprMSMED_Sheet1.Cells.Get(1, 5).Tag = "AmountOfInterestDueAndPayableForPeriod"
        Me.sprMSMED_Sheet1.Cells.Get(1, 6).Tag = "AmountOfInterestAccruedAndRemainingUnpaidAtEndOfAccountingYear"
        Me.sprMSMED_Sheet1.Cells.Get(1, 7).Tag = "AmountOfFurtherInterestDueAndPayableEvenInSucceedingYear"
        Me.sprMSMED_Sheet1.Cells.Get(1, 8).Tag = "MaximumAmountOutstandingForPeriodFromMicroSmallMediumEnterprises"
        Me.sprMSMED_Sheet1.Cells.Get(1, 9).Tag = "NameSupplierBeingMicroSmallMediumEnterprises"
        Me.sprMSMED_Sheet1.Cells.Get(1, 10).Tag = "CINOfMicroSmallAndMediumEnterprise"
        Me.sprMSMED_Sheet1.Cells.Get(2, 0).Tag = "PrincipalDueRemainingUnpaid"
        Me.sprMSMED_Sheet1.Cells.Get(2, 1).Tag = "InterestDueRemainingUnpaid"
        Me.sprMSMED_Sheet1.Cells.Get(2, 2).Formula = "RC[-2]+RC[-1]"
        Me.sprMSMED_Sheet1.Cells.Get(2, 2).Tag = "PrincipalAndInterestDueRemainingUnpaid"
        Me.sprMSMED_Sheet1.Cells.Get(2, 2).Value = 0
        Me.sprMSMED_Sheet1.Cells.Get(2, 3).Tag = "AmountOfInterestPaidUnderMSMEDAct2006"
        Me.sprMSMED_Sheet1.Cells.Get(2, 4).Tag = "AmountOfPaymentsMadeToSupplierBeyondDueDateDuringYear"
        Me.sprMSMED_Sheet1.Cells.Get(2, 5).Tag = "AmountOfInterestDueAndPayableForPeriod"
        Me.sprMSMED_Sheet1.Cells.Get(2, 6).Tag = "AmountOfInterestAccruedAndRemainingUnpaidAtEndOfAccountingYear"
        Me.sprMSMED_Sheet1.Cells.Get(2, 7).Tag = "AmountOfFurtherInterestDueAndPayableEvenInSucceedingYear"
        Me.sprMSMED_Sheet1.Cells.Get(2, 8).Tag = "MaximumAmountOutstandingForPeriodFromMicroSmallMediumEnterprises"
        Me.sprMSMED_Sheet1.Cells.Get(2, 9).Tag = "NameSupplierBeingMicroSmallMediumEnterprises"
        Me.sprMSMED_Sheet1.Cells.Get(2, 10).Tag = "CINOfMicroSmallAndMediumEnterprise"
        Me.sprMSMED_Sheet1.Cells.Get(3, 0).Tag = "PrincipalDueRemainingUnpaid"
        Me.sprMSMED_Sheet1.Cells.Get(3, 1).Tag = "InterestDueRemainingUnpaid"
        Me.sprMSMED_Sheet1.Cells.Get(3, 2).Formula = "RC[-2]+RC[-1]"
        Me.sprMSMED_Sheet1.Cells.Get(3, 2).Tag = "PrincipalAndInterestDueRemainingUnpaid"
        Me.sprMSMED_Sheet1.Cells.Get(3, 2).Value = 0
        Me.sprMSMED_Sheet1.Cells.Get(3, 3).Tag = "AmountOfInterestPaidUnderMSMEDAct2006"
        Me.sprMSMED_Sheet1.Cells.Get(3, 4).Tag = "AmountOfPaymentsMadeToSupplierBeyondDueDateDuringYear"
        Me.sprMSMED_Sheet1.Cells.Get(3, 5).Tag = "AmountOfInterestDueAndPayableForPeriod"
        Me.sprMSMED_Sheet1.Cells.Get(3, 6).Tag = "AmountOfInterestAccruedAndRemainingUnpaidAtEndOfAccountingYear"
        Me.sprMSMED_Sheet1.Cells.Get(3, 7).Tag = "AmountOfFurtherInterestDueAndPayableEvenInSucceedingYear"
        Me.sprMSMED_Sheet1.Cells.Get(3, 8).Tag = "MaximumAmountOutstandingForPeriodFromMicroSmallMediumEnterprises"
        Me.sprMSMED_Sheet1.Cells.Get(3, 9).Tag = "NameSupplierBeingMicroSmallMediumEnterprises"
        Me.sprMSMED_Sheet1.Cells.Get(3, 10).Tag = "CINOfMicroSmallAndMediumEnterprise"
        Me.sprMSMED_Sheet1.Cells.Get(4, 0).Tag = "PrincipalDueRemainingUnpaid"
        Me.sprMSMED_Sheet1.Cells.Get(4, 1).Tag = "InterestDueRemainingUnpaid"
        Me.sprMSMED_Sheet1.Cells.Get(4, 2).Formula = "RC[-2]+RC[-1]"
        Me.sprMSMED_Sheet1.Cells.Get(4, 2).Tag = "PrincipalAndInterestDueRemainingUnpaid"
        Me.sprMSMED_Sheet1.Cells.Get(4, 2).Value = 0
        Me.sprMSMED_Sheet1.Cells.Get(4, 3).Tag = "AmountOfInterestPaidUnderMSMEDAct2006"
        Me.sprMSMED_Sheet1.Cells.Get(4, 4).Tag = "AmountOfPaymentsMadeToSupplierBeyondDueDateDuringYear"
        Me.sprMSMED_Sheet1.Cells.Get(4, 5).Tag = "AmountOfInterestDueAndPayableForPeriod"
        Me.sprMSMED_Sheet1.Cells.Get(4, 6).Tag = "AmountOfInterestAccruedAndRemainingUnpaidAtEndOfAccountingYear"
        Me.sprMSMED_Sheet1.Cells.Get(4, 7).Tag = "AmountOfFurtherInterestDueAndPayableEvenInSucceedingYear"
        Me.sprMSMED_Sheet1.Cells.Get(4, 8).Tag = "MaximumAmountOutstandingForPeriodFromMicroSmallMediumEnterprises"
        Me.sprMSMED_Sheet1.Cells.Get(4, 9).Tag = "NameSupplierBeingMicroSmallMediumEnterprises"
        Me.sprMSMED_Sheet1.Cells.Get(4, 10).Tag = "CINOfMicroSmallAndMediumEnterprise"
        Me.sprMSMED_Sheet1.Cells.Get(5, 0).Tag = "PrincipalDueRemainingUnpaid"
        Me.sprMSMED_Sheet1.Cells.Get(5, 1).Tag = "InterestDueRemainingUnpaid"
        Me.sprMSMED_Sheet1.Cells.Get(5, 2).Formula = "RC[-2]+RC[-1]"
        Me.sprMSMED_Sheet1.Cells.Get(5, 2).Tag = "PrincipalAndInterestDueRemainingUnpaid"
        Me.sprMSMED_Sheet1.Cells.Get(5, 2).Value = 0
        Me.sprMSMED_Sheet1.Cells.Get(5, 3).Tag = "AmountOfInterestPaidUnderMSMEDAct2006"
        Me.sprMSMED_Sheet1.Cells.Get(5, 4).Tag = "AmountOfPaymentsMadeToSupplierBeyondDueDateDuringYear"
        Me.sprMSMED_Sheet1.Cells.Get(5, 5).Tag = "AmountOfInterestDueAndPayableForPeriod"
        Me.sprMSMED_Sheet1.Cells.Get(5, 6).Tag = "AmountOfInterestAccruedAndRemainingUnpaidAtEndOfAccountingYear"
        Me.sprMSMED_Sheet1.Cells.Get(5, 7).Tag = "AmountOfFurtherInterestDueAndPayableEvenInSucceedingYear"
        Me.sprMSMED_Sheet1.Cells.Get(5, 8).Tag = "MaximumAmountOutstandingForPeriodFromMicroSmallMediumEnterprises"
        Me.sprMSMED_Sheet1.Cells.Get(5, 9).Tag = "NameSupplierBeingMicroSmallMediumEnterprises"
        Me.sprMSMED_Sheet1.Cells.Get(5, 10).Tag = "CINOfMicroSmallAndMediumEnterprise"
        Me.sprMSMED_Sheet1.Cells.Get(6, 0).Tag = "PrincipalDueRemainingUnpaid"
        Me.sprMSMED_Sheet1.Cells.Get(6, 1).Tag = "InterestDueRemainingUnpaid"
        Me.sprMSMED_Sheet1.Cells.Get(6, 2).Formula = "RC[-2]+RC[-1]"
        Me.sprMSMED_Sheet1.Cells.Get(6, 2).Tag = "PrincipalAndInterestDueRemainingUnpaid"
        Me.sprMSMED_Sheet1.Cells.Get(6, 2).Value = 0
        Me.sprMSMED_Sheet1.Cells.Get(6, 3).Tag = "AmountOfInterestPaidUnderMSMEDAct2006"
        Me.sprMSMED_Sheet1.Cells.Get(6, 4).Tag = "AmountOfPaymentsMadeToSupplierBeyondDueDateDuringYear"
        Me.sprMSMED_Sheet1.Cells.Get(6, 5).Tag = "AmountOfInterestDueAndPayableForPeriod"
        Me.sprMSMED_Sheet1.Cells.Get(6, 6).Tag = "AmountOfInterestAccruedAndRemainingUnpaidAtEndOfAccountingYear"
        Me.sprMSMED_Sheet1.Cells.Get(6, 7).Tag = "AmountOfFurtherInterestDueAndPayableEvenInSucceedingYear"
        Me.sprMSMED_Sheet1.Cells.Get(6, 8).Tag = "MaximumAmountOutstandingForPeriodFromMicroSmallMediumEnterprises"
        Me.sprMSMED_Sheet1.Cells.Get(6, 9).Tag = "NameSupplierBeingMicroSmallMediumEnterprises"
        Me.sprMSMED_Sheet1.Cells.Get(6, 10).Tag = "CINOfMicroSmallAndMediumEnterprise"
        Me.sprMSMED_Sheet1.ColumnHeader.Cells.Get(0, 0).ColumnSpan = 3
        Me.sprMSMED_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Principal and interest due remaining unpaid "
        Me.sprMSMED_Sheet1.ColumnHeader.Cells.Get(0, 3).RowSpan = 2
        Me.sprMSMED_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Amount of interest paid under MSMED Act 2006 *"
        Me.sprMSMED_Sheet1.ColumnHeader.Cells.Get(0, 4).RowSpan = 2
        Me.sprMSMED_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Amount of payments made to supplier beyond due date during year *"
        Me.sprMSMED_Sheet1.ColumnHeader.Cells.Get(0, 5).RowSpan = 2
        Me.sprMSMED_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Amount of interest due and payable for period *"
        Me.sprMSMED_Sheet1.ColumnHeader.Cells.Get(0, 6).RowSpan = 2
        Me.sprMSMED_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Amount of interest accrued and remaining unpaid at end of accounting year *"
        Me.sprMSMED_Sheet1.ColumnHeader.Cells.Get(0, 7).RowSpan = 2
        Me.sprMSMED_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Amount of further interest due and payable even in succeeding year *"
        Me.sprMSMED_Sheet1.ColumnHeader.Cells.Get(0, 8).RowSpan = 2
        Me.sprMSMED_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Maximum amount outstanding for period from micro small medium enterprises *"
        Me.sprMSMED_Sheet1.ColumnHeader.Cells.Get(0, 9).RowSpan = 2
        Me.sprMSMED_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Name supplier being micro small medium enterprises *"
        Me.sprMSMED_Sheet1.ColumnHeader.Cells.Get(0, 10).RowSpan = 2
        Me.sprMSMED_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "CIN of micro small and medium enterprise"
        Me.sprMSMED_Sheet1.ColumnHeader.Cells.Get(1, 0).Value = "Principal due remaining unpaid *"
        Me.sprMSMED_Sheet1.ColumnHeader.Cells.Get(1, 1).Value = "Interest due remaining unpaid *"
        Me.sprMSMED_Sheet1.ColumnHeader.Cells.Get(1, 2).Value = "Total principal and interest due remaining unpaid *"
        Me.sprMSMED_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprMSMED_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprMSMED_Sheet1.ColumnHeader.Rows.Get(0).Height = 24.0!
        Me.sprMSMED_Sheet1.ColumnHeader.Rows.Get(1).Height = 54.0!
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = -99999999999999.0R
        Me.sprMSMED_Sheet1.Columns.Get(0).CellType = NumberCellType1
        Me.sprMSMED_Sheet1.Columns.Get(0).Label = "Principal due remaining unpaid *"
        Me.sprMSMED_Sheet1.Columns.Get(0).Tag = "PrincipalDueRemainingUnpaid"
        Me.sprMSMED_Sheet1.Columns.Get(0).Width = 115.0!
        NumberCellType7.MaximumValue = 99999999999999.0R
        NumberCellType7.MinimumValue = -99999999999999.0R
        Me.sprMSMED_Sheet1.Columns.Get(1).CellType = NumberCellType7
        Me.sprMSMED_Sheet1.Columns.Get(1).Label = "Interest due remaining unpaid *"
        Me.sprMSMED_Sheet1.Columns.Get(1).Tag = "InterestDueRemainingUnpaid"
        Me.sprMSMED_Sheet1.Columns.Get(1).Width = 106.0!
        Me.sprMSMED_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -99999999999999.0R
        Me.sprMSMED_Sheet1.Columns.Get(2).CellType = NumberCellType2
        Me.sprMSMED_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprMSMED_Sheet1.Columns.Get(2).Formula = "RC[-2]+RC[-1]"
        Me.sprMSMED_Sheet1.Columns.Get(2).Label = "Total principal and interest due remaining unpaid *"
        Me.sprMSMED_Sheet1.Columns.Get(2).Locked = True
        Me.sprMSMED_Sheet1.Columns.Get(2).Tag = "PrincipalAndInterestDueRemainingUnpaid"
        Me.sprMSMED_Sheet1.Columns.Get(2).Width = 133.0!
        NumberCellType3.MaximumValue = 99999999999999.0R
        NumberCellType3.MinimumValue = -99999999999999.0R
        Me.sprMSMED_Sheet1.Columns.Get(3).CellType = NumberCellType3
        Me.sprMSMED_Sheet1.Columns.Get(3).Tag = "AmountOfInterestPaidUnderMSMEDAct2006"
        Me.sprMSMED_Sheet1.Columns.Get(3).Width = 116.0!
        NumberCellType4.MaximumValue = 99999999999999.0R
        NumberCellType4.MinimumValue = -99999999999999.0R
        Me.sprMSMED_Sheet1.Columns.Get(4).CellType = NumberCellType4
        Me.sprMSMED_Sheet1.Columns.Get(4).Tag = "AmountOfPaymentsMadeToSupplierBeyondDueDateDuringYear"
        Me.sprMSMED_Sheet1.Columns.Get(4).Width = 119.0!
        NumberCellType5.MaximumValue = 99999999999999.0R
        NumberCellType5.MinimumValue = -99999999999999.0R
        Me.sprMSMED_Sheet1.Columns.Get(5).CellType = NumberCellType5
        Me.sprMSMED_Sheet1.Columns.Get(5).Tag = "AmountOfInterestDueAndPayableForPeriod"
        Me.sprMSMED_Sheet1.Columns.Get(5).Width = 114.0!
        NumberCellType6.MaximumValue = 99999999999999.0R
        NumberCellType6.MinimumValue = -99999999999999.0R
        Me.sprMSMED_Sheet1.Columns.Get(6).CellType = NumberCellType6
        Me.sprMSMED_Sheet1.Columns.Get(6).Tag = "AmountOfInterestAccruedAndRemainingUnpaidAtEndOfAccountingYear"
        Me.sprMSMED_Sheet1.Columns.Get(6).Width = 117.0!
        NumberCellType8.MaximumValue = 99999999999999.0R
        NumberCellType8.MinimumValue = -99999999999999.0R
        Me.sprMSMED_Sheet1.Columns.Get(7).CellType = NumberCellType8
        Me.sprMSMED_Sheet1.Columns.Get(7).Tag = "AmountOfFurtherInterestDueAndPayableEvenInSucceedingYear"
        Me.sprMSMED_Sheet1.Columns.Get(7).Width = 118.0!
        NumberCellType9.MaximumValue = 99999999999999.0R
        NumberCellType9.MinimumValue = -99999999999999.0R
        Me.sprMSMED_Sheet1.Columns.Get(8).CellType = NumberCellType9
        Me.sprMSMED_Sheet1.Columns.Get(8).Tag = "MaximumAmountOutstandingForPeriodFromMicroSmallMediumEnterprises"
        Me.sprMSMED_Sheet1.Columns.Get(8).Width = 122.0!
        Me.sprMSMED_Sheet1.Columns.Get(9).BackColor = System.Drawing.Color.LightCyan
        TextCellType10.MaxLength = 0
        TextCellType10.Multiline = True
        TextCellType10.WordWrap = True
        Me.sprMSMED_Sheet1.Columns.Get(9).CellType = TextCellType10
        Me.sprMSMED_Sheet1.Columns.Get(9).Tag = "NameSupplierBeingMicroSmallMediumEnterprises"
        Me.sprMSMED_Sheet1.Columns.Get(9).Width = 194.0!
        MaskCellType10.CustomMaskCharacters = New String() {"", "", "", "", "", "", "", "", "", ""}
        MaskCellType10.Mask = "U#####UU####UUU######"
        Me.sprMSMED_Sheet1.Columns.Get(10).CellType = MaskCellType10
        Me.sprMSMED_Sheet1.Columns.Get(10).Tag = "CINOfMicroSmallAndMediumEnterprise"
        Me.sprMSMED_Sheet1.Columns.Get(10).Width = 189.0!
        Me.sprMSMED_Sheet1.FrozenColumnCount = 1
        Me.sprMSMED_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprMSMED_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprMSMED_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprMSMED_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprMSMED_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprMSMED_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprMSMED_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprMSMED.SetViewportLeftColumn(0, 0, 1)
        Me.sprMSMED.SetActiveViewport(0, 0, -1)
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtDefination)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox4.Location = New System.Drawing.Point(807, 169)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(208, 97)
        Me.GroupBox4.TabIndex = 29
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Element Reference As Per Taxonomy"
        '
        'txtDefination
        '
        Me.txtDefination.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDefination.Location = New System.Drawing.Point(8, 19)
        Me.txtDefination.Multiline = True
        Me.txtDefination.Name = "txtDefination"
        Me.txtDefination.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDefination.Size = New System.Drawing.Size(187, 70)
        Me.txtDefination.TabIndex = 1
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtRule)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox3.Location = New System.Drawing.Point(807, 62)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(205, 103)
        Me.GroupBox3.TabIndex = 28
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Business Rule for Element"
        '
        'txtRule
        '
        Me.txtRule.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtRule.Location = New System.Drawing.Point(8, 17)
        Me.txtRule.Multiline = True
        Me.txtRule.Name = "txtRule"
        Me.txtRule.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRule.Size = New System.Drawing.Size(187, 80)
        Me.txtRule.TabIndex = 0
        '
        'grpFootNote
        '
        Me.grpFootNote.Controls.Add(Me.lblColumn)
        Me.grpFootNote.Controls.Add(Me.lblRow)
        Me.grpFootNote.Controls.Add(Me.btnClear)
        Me.grpFootNote.Controls.Add(Me.btnCancel)
        Me.grpFootNote.Controls.Add(Me.btnOk)
        Me.grpFootNote.Controls.Add(Me.txtFootNote)
        Me.grpFootNote.Controls.Add(Me.lblFootNoteFY)
        Me.grpFootNote.Controls.Add(Me.Label13)
        Me.grpFootNote.Controls.Add(Me.lblElementName)
        Me.grpFootNote.Controls.Add(Me.Label10)
        Me.grpFootNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFootNote.Location = New System.Drawing.Point(253, 247)
        Me.grpFootNote.Name = "grpFootNote"
        Me.grpFootNote.Size = New System.Drawing.Size(510, 230)
    End Sub
End Class
