<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the real main window as a user would: sets its controls, presses Find Mass and reads
''' the result boxes and the ion table. Expected masses are worked out by hand from the element
''' masses the program names.
''' </summary>
Public Class TemplateMassCalc1Tests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of the class for every test, so each test gets a fresh window in
    ''' its default state, and the assembly attribute keeps two windows from existing at once.
    ''' </summary>
    Private ReadOnly Calc As New TemplateMassCalc1()

    ''' <summary>
    ''' Show raises Load and DoEvents pumps the pending messages, so the controls exist and hold
    ''' their start values before any test reads or sets them.
    ''' </summary>
    Public Sub New()
        Calc.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' The window must be gone before the next test, because Dialogs would otherwise record and
    ''' close it as if it were a message box.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Calc.Dispose()
    End Sub

    ''' <summary>
    ''' Returning Object lets callers use .Text or .Checked late-bound on any control type. The
    ''' search covers nested containers, and an unknown name throws on index 0 rather than returning
    ''' Nothing.
    ''' </summary>
    Private Function Ctl(ByVal name As String) As Object
        Return Calc.Controls.Find(name, True)(0)
    End Function

    Private Function Shown(ByVal name As String) As String
        Return Ctl(name).Text.Trim()
    End Function

    ''' <summary>
    ''' Looks up a top-level menu item by its name and returns its submenu, so tests can click or
    ''' read the entries under it.
    ''' </summary>
    Private Function Menu(ByVal name As String) As ToolStripItemCollection
        Return CType(Calc.MainMenuStrip.Items(name), ToolStripMenuItem).DropDownItems
    End Function

    ''' <summary>Runs the action, closes each message box it opens and returns their captions.</summary>
    Private Function Dialogs(ByVal action As Action) As List(Of String)
        ' Captions collect in the order the boxes are closed; an action that opens none returns an
        ' empty list, which tests use to prove no message appeared.
        Dim captions As New List(Of String)
        ' A Windows Forms timer ticks on the UI thread, so it keeps firing inside the modal loop
        ' of a message box that blocks action().
        Dim closer As New Timer With {.Interval = 50}
        AddHandler closer.Tick, Sub()
                                    ' OpenForms is copied first because closing a form while
                                    ' enumerating the live collection would change it.
                                    For Each box As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                        If box IsNot Calc Then
                                            captions.Add(box.Text)
                                            box.Close()
                                        End If
                                    Next
                                End Sub
        closer.Start()
        ' Returns only once every box it opened has been closed by the timer.
        action()
        ' Stops the timer so it cannot close a form after Dialogs has returned.
        closer.Dispose()
        Return captions
    End Function

    Private Function FindMass(ByVal sequence As String, Optional ByVal mono As Boolean = True) As List(Of String)
        Ctl("txbSequence").Text = sequence
        ' Checking the radio clears Average in the same group. With mono False nothing is touched,
        ' which leaves the Average default in a fresh window.
        If mono Then Ctl("RdbMonoisotopicMass").Checked = True
        Return Dialogs(Sub() Ctl("btnFindMass").PerformClick())
    End Function

    ''' <summary>The ion table as rows of trimmed cells; row 0 is the heading.</summary>
    Private Function Ions() As String()()
        ' Splitting on CRLF and then on tabs gives one string array per table line, with row 0 as
        ' the 13-cell heading.
        Return Shown("txbIons").Split({vbCrLf}, StringSplitOptions.None).Select(Function(row) row.Split(vbTab).Select(Function(cell) cell.Trim()).ToArray()).ToArray()
    End Function

    Private Function AllResults() As String
        ' Joined, this is empty only if all five result boxes are empty.
        Return Shown("txbMass") & Shown("txbmz1") & Shown("txbmz2") & Shown("txbmz3") & Shown("txbIons")
    End Function

    Private Sub AssertMasses(ByVal ParamArray expected() As String)
        ' The expected values fit (M + z×1.00728)/z, e.g. (799.3600 + 3×1.00728)/3 = 267.4606.
        Assert.Equal(expected, {Shown("txbMass"), Shown("txbmz1"), Shown("txbmz2"), Shown("txbmz3")})
    End Sub

    <Fact>
    Public Sub StartOpensTheWindowWithAverageMassAndTheTime()
        Assert.True(Calc.Visible)
        Assert.Equal("Pelsalio Mass and Fragment Calculator  v1.1", Calc.Text)
        Assert.True(Ctl("RdbAverageMass").Checked)
        ' CDate parses with the current culture; the window from −1 to 60 seconds allows for
        ' slight clock differences.
        Dim stamp As Date = CDate(Ctl("StatusStrip1").Items("ToolStripStatusLabel2").Text)
        Assert.InRange((Now - stamp).TotalSeconds, -1, 60)
    End Sub

    <Fact>
    Public Sub AverageMassGivesMassAndChargesButNoIons()
        Assert.Empty(FindMass("PEPTIDE", mono:=False))
        AssertMasses("799.8225", "800.8298", "400.9185", "267.6148")
        Assert.Equal("Product ions are only displayed when the monoisotopic mass selection is active", Shown("txbIons"))
        Assert.False(Ctl("txbIons").Enabled)
    End Sub

    <Fact>
    Public Sub MonoisotopicMassGivesTheProductIonTable()
        Assert.Empty(FindMass("PEPTIDE"))
        AssertMasses("799.3600", "800.3672", "400.6873", "267.4606")
        Dim table = Ions()
        Assert.True(Ctl("txbIons").Enabled)
        ' One heading row plus one row per residue of PEPTIDE.
        Assert.Equal(8, table.Length)
        Assert.Equal({"b-ion", "b(1+)", "b(2+)", "b(3+)", "c(1+)", "b seq", "y-ion", "y(1+)", "y(2+)", "y(3+)", "z-CID", "z-ETD", "y seq"}, table(0))
        ' First row: b1 and the whole-sequence y7 are dashed.
        Assert.Equal({"1", "-----", "-----", "-----", "-----", "", "7", "-----", "-----", "-----", "-----", "-----"}, table(1))
        ' Row 2: c is dashed, as the next residue is P.
        Assert.Equal({"2", "227.1026", "114.0550", "76.3724", "-----", "PE", "6", "703.3145", "352.1609", "235.1097", "686.2885", "687.2958", "EPTIDE"}, table(2))
        ' Row 3: z is dashed, as the y ion starts with P.
        Assert.Equal({"3", "324.1554", "162.5813", "108.7233", "341.1819", "PEP", "5"}, table(3).Take(7))
        ' Cells 10 to 12 are z-CID, z-ETD and y seq.
        Assert.Equal({"-----", "-----", "PTIDE"}, table(3).Skip(10))
        ' Last row: the b columns are dashed.
        Assert.Equal({"7", "-----", "-----", "-----", "-----", "PEPTIDE", "1", "148.0604"}, table(7).Take(8))
    End Sub

    ''' <summary>
    ''' The cases fit fixed shifts from 799.3600: acetyl +42.0106, ethyl +56.0626, its 13C form a
    ''' further +4.0134, N-15 +6.9792 over seven nitrogens. Pyroglutamate takes 17.0265 off QPEPTIDE
    ''' but leaves PEPTIDEQ unshifted (927.4185), so only an N-terminal Q changes.
    ''' </summary>
    <Theory>
    <InlineData("PEPTIDE", "806.3392", "ckbN15")>
    <InlineData("PEPTIDEK", "935.4691", "chbRandK")>
    <InlineData("PEPTIDEC", "959.3906", "ckbAlkCysteine")>
    <InlineData("QPEPTIDE", "910.3920", "chkPyroGlutamate")>
    <InlineData("PEPTIDEQ", "927.4185", "chkPyroGlutamate")>
    <InlineData("PEPTIDE", "841.3705", "Chb_Acetylation")>
    <InlineData("PEPTIDE", "855.4226", "chkbxNtermEthyl")>
    <InlineData("PEPTIDE", "859.4360", "chkbxNtermEthyl", "rdbC13diethyl")>
    Public Sub OptionsChangeTheMass(ByVal sequence As String, ByVal expected As String, ByVal ParamArray options() As String)
        ' Options are set before the sequence, since any input change clears the results.
        For Each name In options
            Ctl(name).Checked = True
        Next
        Assert.Empty(FindMass(sequence))
        Assert.Equal(expected, Shown("txbMass"))
    End Sub

    <Fact>
    Public Sub MassesTakeTheDecimalSeparatorOfTheLocaleAndNoGroupSeparator()
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        ' German formatting uses a comma decimal mark and a period for thousands, so "1580,7094"
        ' shows both rules at once.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            FindMass("PEPTIDEPEPTIDE")
            Assert.Equal("1580,7094", Shown("txbMass"))
        Finally
            ' Restored in Finally so a failing assert cannot leave later tests on this thread in
            ' German formatting.
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    <Fact>
    Public Sub NTerminalGroupsWeighOnTheBIonsOnly()
        Ctl("Chb_Acetylation").Checked = True
        Ctl("chkbxNtermEthyl").Checked = True
        FindMass("PEPTIDE")
        ' b2 of PE gains 42.0106 + 56.0626; y6 of EPTIDE stays as without the options.
        Assert.Equal("325.1758", Ions()(2)(1))
        ' Cell 1 is b(1+) and cell 7 is y(1+) of row 2.
        Assert.Equal("703.3145", Ions()(2)(7))
    End Sub

    ''' <summary>
    ''' A c ion takes the nitrogen of the residue after its b prefix, a z ion loses that of the first
    ''' residue of its y suffix: 15N for every residue under N-15, for K and R under their label.
    ''' </summary>
    <Theory>
    <InlineData("GGKG", "ckbN15", "135.0679", "247.1208", "248.1281", "265.1569", "189.1023", "190.1096")>
    <InlineData("GGRG", "chbRandK", "133.0738", "282.1441", "283.1514", "298.1861", "224.1256", "225.1329")>
    Public Sub CAndZIonsTakeTheLabeledNitrogen(ByVal sequence As String, ByVal label As String, ByVal ParamArray rows23() As String)
        Ctl(label).Checked = True
        FindMass(sequence)
        Dim table = Ions()
        ' The six values are c(1+), z-CID and z-ETD of row 2, then the same three of row 3.
        Assert.Equal(rows23, {table(2)(4), table(2)(10), table(2)(11), table(3)(4), table(3)(10), table(3)(11)})
    End Sub

    <Fact>
    Public Sub DiethylFormsAreEnabledOnlyWhileDiethylationIsChecked()
        ' The two radios follow the diethylation box in both directions, not only on the first
        ' check.
        Assert.False(Ctl("rdbC12diethyl").Enabled Or Ctl("rdbC13diethyl").Enabled)
        Ctl("chkbxNtermEthyl").Checked = True
        Assert.True(Ctl("rdbC12diethyl").Enabled And Ctl("rdbC13diethyl").Enabled)
        Ctl("chkbxNtermEthyl").Checked = False
        Assert.False(Ctl("rdbC12diethyl").Enabled Or Ctl("rdbC13diethyl").Enabled)
    End Sub

    <Fact>
    Public Sub TheTwoLabelBoxesClearEachOther()
        ' Checking either label box unchecks the other, whichever order they are set in.
        Ctl("ckbN15").Checked = True
        Ctl("chbRandK").Checked = True
        Assert.False(Ctl("ckbN15").Checked)
        Ctl("chbRandK").Checked = True
        Ctl("ckbN15").Checked = True
        Assert.False(Ctl("chbRandK").Checked)
    End Sub

    ''' <summary>
    ''' GBG with base A: 2×57.0215 + 71.0371 + 79.9663 + 18.0106 = 283.0569. In GBBG an empty base
    ''' adds nothing, so each B weighs just the typed 100.
    ''' </summary>
    <Theory>
    <InlineData("GBG", "A", "79.9663", "283.0569")>
    <InlineData("GBBG", "", "100", "332.0535")>
    Public Sub EachBWeighsTheBaseResiduePlusTheTypedMass(ByVal sequence As String, ByVal base As String, ByVal mass As String, ByVal expected As String)
        ' The residue and mass boxes stay disabled until the user-defined mass box is checked.
        Assert.False(Ctl("txbUserResidue").Enabled Or Ctl("txbAddMass").Enabled)
        Ctl("chbUserDefinedMass").Checked = True
        Assert.True(Ctl("txbUserResidue").Enabled And Ctl("txbAddMass").Enabled)
        Ctl("txbUserResidue").Text = base
        Ctl("txbAddMass").Text = mass
        Assert.Empty(FindMass(sequence))
        Assert.Equal(expected, Shown("txbMass"))
    End Sub

    <Theory>
    <InlineData("", False, "", "Sequence is Missing")>
    <InlineData("GBG", True, "", "Mass for B code is missing")>
    <InlineData("GBG", True, "1a", "Non-numeric input")>
    <InlineData("PEP(TIDE", False, "", "Error:  Unknown residue code.")>
    <InlineData("GBG", False, "", "")>
    <InlineData("GGG", True, "10", "Where's the B?")>
    Public Sub EachInputCheckShowsItsMessageAndClearsTheResults(ByVal sequence As String, ByVal userMass As Boolean, ByVal mass As String, ByVal caption As String)
        Ctl("chbUserDefinedMass").Checked = userMass
        Ctl("txbAddMass").Text = mass
        Ctl("txbSequence").Text = sequence
        ' Filling every result box with text proves that a failed check empties them rather than
        ' leaving them as they were.
        For Each box In {"txbMass", "txbmz1", "txbmz2", "txbmz3", "txbIons"}
            Ctl(box).Text = "stale"
        Next
        ' Exactly one box must appear. The GBG case without a user mass expects a box with an
        ' empty caption.
        Assert.Equal({caption}, Dialogs(Sub() Ctl("btnFindMass").PerformClick()))
        Assert.Equal("", AllResults())
    End Sub

    <Fact>
    Public Sub DigitsSpacesAndLineBreaksAreIgnoredAndLowerCaseAccepted()
        Assert.Empty(FindMass("1 pep" & vbCrLf & "tide 7"))
        Assert.Equal("799.3600", Shown("txbMass"))
        ' A sequence that is empty after stripping gives no message and no mass, unlike an empty
        ' box, which shows "Sequence is Missing".
        Assert.Empty(FindMass("12 3"))
        Assert.Equal("", Shown("txbMass"))
    End Sub

    <Theory>
    <InlineData("txbSequence")>
    <InlineData("RdbMonoisotopicMass")>
    <InlineData("ckbN15")>
    <InlineData("chbRandK")>
    <InlineData("ckbAlkCysteine")>
    <InlineData("chkPyroGlutamate")>
    <InlineData("chbUserDefinedMass")>
    <InlineData("Chb_Acetylation")>
    <InlineData("chkbxNtermEthyl")>
    <InlineData("rdbC13diethyl", "chkbxNtermEthyl")>
    <InlineData("txbAddMass", "chbUserDefinedMass")>
    <InlineData("txbUserResidue", "chbUserDefinedMass")>
    Public Sub AnyInputChangeClearsTheResults(ByVal input As String, Optional ByVal setup As String = "")
        If setup <> "" Then Ctl(setup).Checked = True
        ' The B in PEPTIDEB needs this mass when the user-defined mass is on.
        Ctl("txbAddMass").Text = "1"
        FindMass(If(setup = "chbUserDefinedMass", "PEPTIDEB", "PEPTIDE"), mono:=False)
        ' Guards that there was a result for the change to clear.
        Assert.NotEqual("", Shown("txbMass"))
        If TypeOf Ctl(input) Is TextBox Then
            ' Text boxes get a character appended and check boxes are toggled. For the sequence a
            ' trailing digit leaves the mass the same, yet the results must still clear.
            Ctl(input).Text &= "1"
        Else
            Ctl(input).Checked = Not Ctl(input).Checked
        End If
        Assert.Equal("", AllResults())
    End Sub

    <Fact>
    Public Sub AboutMenuShowsInstructionsAuthorVersionAndCitation()
        Dim about = Menu("AboutToolStripMenuItem")
        Assert.Equal({"Instructions for PELSALIO Mass Calculator"}, Dialogs(Sub() about("InstructionsForUseToolStripMenuItem").PerformClick()))
        ' The author box is shown with an empty caption.
        Assert.Equal({""}, Dialogs(Sub() about("AuthorToolStripMenuItem").PerformClick()))
        Assert.Contains("Version 1.1", about("Version10ToolStripMenuItem").Text)
        Assert.StartsWith("Use of this program may be acknowledged by citing", about("UseOfThisProgramMayBeCitedToolStripMenuItem").Text)
    End Sub

    ''' <summary>
    ''' Every residue formula the menu lists (C,H,N,O,S,Se,78Se,80Se[,P]) is the one the program
    ''' weighs, and its code is listed under Residue codes. In monoisotopic mode Se weighs as 80Se.
    ''' </summary>
    <Fact>
    Public Sub ResidueMenusListTheCodesAndFormulasThatAreWeighed()
        ' H2O from this table is 2×1.0078250321 + 15.9949146221 = 18.0105646863, the constant
        ' added to each residue below.
        Dim elements = {12.0, 1.0078250321, 14.0030740052, 15.9949146221, 31.97207069, 79.9165218, 77.9173095, 79.9165218, 30.97376151}
        Dim codes = Menu("ToolStripMenuResidueCode").Cast(Of ToolStripItem)().Select(Function(item) item.Text.Substring(0, 1)).ToList()
        ' The first formula item is skipped.
        Dim formulas = Menu("ToolStripMenuResidueFormula").Cast(Of ToolStripItem)().Skip(1).ToList()
        ' Exactly one listed code has no formula row.
        Assert.Equal(codes.Count - 1, formulas.Count)
        For Each item In formulas
            Dim code = item.Text.Substring(0, 1)
            ' The counts pair with the element masses by position, so a line listing fewer than
            ' nine counts weighs only the leading elements. Counts 2,3,1,1 give 24 + 3.0234751 +
            ' 14.0030740 + 15.9949146 = 57.0214637.
            Dim counts = item.Text.Substring(1).Trim().Split(","c)
            Dim expected = 18.0105646863 + counts.Select(Function(count, i) CInt(count) * elements(i)).Sum()
            Assert.Contains(code, codes)
            Assert.Empty(FindMass(code))
            ' The residue alone as the sequence gives its residue mass plus water, in monoisotopic
            ' mode, compared to four decimals.
            Assert.Equal(expected, CDbl(Shown("txbMass")), 4)
        Next
    End Sub

End Class
