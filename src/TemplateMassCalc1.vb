''' <summary>
''' Calculates the mass of a peptide or protein from a one-letter residue sequence typed into a
''' Windows form, with its 1+, 2+ and 3+ m/z values and, in monoisotopic mode, a text table of b, c,
''' y and z product ions. A click on Find Mass runs SanitizeSequence to keep only known codes,
''' rewrites cysteine and a leading glutamine when those options are set, then calls GetMass, which
''' adds per-residue element counts from GetFormula into the shared structFormula and multiplies
''' them by average or monoisotopic element masses. GetIons calls GetMass again for every prefix and
''' suffix of the sequence and lays out the rows with GetNumber and GetSpaces. GetMass zeroes
''' structFormula before it returns, so each call starts from empty counts. The sequence and option
''' handlers clear the outputs so old results are not left beside inputs they no longer match.
''' </summary>
Public Class TemplateMassCalc1
    ''' <summary>
    ''' Class-level scratch character used by btnFindMass_Click while it builds the modified
    ''' sequence; SanitizeSequence declares its own local of the same name, which hides this field
    ''' there.
    ''' </summary>
    Dim TestChar As Char = ""
    ''' <summary>
    ''' Modified sequence passed to GetMass and GetIons; btnFindMass_Click empties it before it
    ''' builds it and again after use, because the building loop appends to it.
    ''' </summary>
    Dim txtModSeq As String = ""
    ''' <summary>
    ''' Peptide mass of the current click; it is reset to 0 once the outputs are written.
    ''' </summary>
    Dim ProtMass As Double = 0
    ''' <summary>
    ''' Sanitized upper-case sequence; it keeps the codes C and Q as typed, and they are rewritten
    ''' only in txtModSeq.
    ''' </summary>
    Dim txtResSeq As String = ""
    ''' <summary>
    ''' One-based position of the first B as returned by InStr, or 0 when there is none; only the
    ''' zero test is used.
    ''' </summary>
    Dim intBposition As Integer = 0
    ''' <summary>
    ''' Proton mass added once per charge to every m/z value, so the 2+ value of a mass M is (M + 2
    ''' × 1.007276452191) / 2. The literals 2.014552904382 and 3.021829356573 in GetIons are exactly
    ''' two and three times this value.
    ''' </summary>
    Const conProtonMass As Double = 1.007276452191
    ''' <summary>
    ''' Element counts for one residue or a whole chain. Carbon and nitrogen of labelled K and R go
    ''' into intRKcarbon and intRKnitrogen so GetMass can price them at the 13-C and 15-N masses
    ''' apart from ordinary C and N; the three selenium fields let natural, 78 and 80 selenium carry
    ''' different masses.
    ''' </summary>
    Private Structure NumberOfElements
        Public intCarbon As Integer
        Public intHydrogen As Integer
        Public intOxygen As Integer
        Public intNitrogen As Integer
        Public intSulfur As Integer
        Public intSelenium As Integer
        Public intSelenium78 As Integer
        Public intSelenium80 As Integer
        Public intRKcarbon As Integer
        Public intRKnitrogen As Integer
        Public intPhosphorus As Integer

    End Structure
    ''' <summary>
    ''' Running totals that GetMass adds each residue into. GetMass zeroes them before it returns;
    ''' without that, the two GetMass calls per row in GetIons would carry counts from one fragment
    ''' into the next.
    ''' </summary>
    Dim structFormula As NumberOfElements
    ''' <summary>
    ''' Holds the latest GetFormula result while GetMass adds it into structFormula.
    ''' </summary>
    Dim structReturnFormula As NumberOfElements


    ''' <summary>
    ''' Starts the form in average mass mode and stamps the status bar with the current time.
    ''' </summary>
    Private Sub TemplateMassCalc1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Initial settings
        RdbAverageMass.Checked = True
        ToolStripStatusLabel2.Text = Now    'most recent time tabulation

        ' Leaves the focus on Find Mass, as the option handlers below also do.
        btnFindMass.Focus()
    End Sub

    ''' <summary>
    ''' Runs every calculation. The checks go in order: a sequence is present, the user mass is
    ''' present and numeric, the sanitized sequence is not empty, and a B code exists when the user
    ''' mass is on; each failure clears all outputs before leaving so no earlier result stays on
    ''' screen. After the checks it builds txtModSeq, gets the mass from GetMass, adds the diethyl
    ''' mass and writes the mass, the m/z values and the ion table.
    ''' </summary>
    Private Sub btnFindMass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindMass.Click
        Dim i As Integer = 0
        ' Emptied first because the substitution loop below appends to it.
        txtModSeq = ""

        ' Only a truly empty box stops here; text made only of skipped characters such as digits
        ' or spaces passes and is caught by the empty sanitized result further down.
        If txbSequence.Text = "" Then
            Call ClearOutputText()
            MessageBox.Show("Please enter sequence into Sequence Box.", "Sequence is Missing")
            Exit Sub
        End If
        If chbUserDefinedMass.Checked = True Then
            ' The user mass is checked only while its option is on, since GetMass converts it with
            ' CDbl once for each B code.
            If txbAddMass.Text = "" Then
                Call ClearOutputText()
                MessageBox.Show("Please enter user assigned mass.", "Mass for B code is missing")
                Exit Sub
            End If
            ' A non-numeric entry stops here so the later CDbl conversion in GetMass gets text it
            ' can read.
            If Not IsNumeric(txbAddMass.Text) Then
                Call ClearOutputText()
                MessageBox.Show("Please enter numbers only for B code masses.", "Non-numeric input")
                Exit Sub
            End If
        End If

        ' SanitizeSequence drops unknown characters and returns an empty string for forbidden
        ' ones, after showing its own message, so only the outputs are cleared here.
        txtResSeq = SanitizeSequence(txbSequence.Text)
        If txtResSeq = "" Then
            Call ClearOutputText()
            Exit Sub
        End If

        'Check for existence of B position in user defined mass option
        If chbUserDefinedMass.Checked = True Then
            ' SanitizeSequence keeps a B only while the user mass option is on and returns upper
            ' case, so this search finds any B the user typed; without one the entered mass would
            ' never reach the result.
            intBposition = InStr(txtResSeq, "B")
            If intBposition = 0 Then
                Call ClearOutputText()
                MessageBox.Show("Your sequence does not have a B residue code", "Where's the B?")
                Exit Sub
            End If
        End If

        'Substitute codes for alkylated cysteine and N-terminal pyro-glutamate

        For i = 0 To Len(txtResSeq) - 1
            ' Each character is upper-cased so the tests below can compare against capitals.
            TestChar = UCase(txtResSeq.Chars(i))
            ' With the alkylation option every C becomes $, which GetFormula counts as C5H8N2O2S,
            ' that is C3H5NOS plus C2H3NO, or 57.0214637236 more in monoisotopic mode (2 × 12 + 3
            ' × 1.0078250321 + 14.0030740052 + 15.9949146221).
            If TestChar = "C" AndAlso ckbAlkCysteine.Checked Then TestChar = "$"
            ' Only index 0 is tested, so only a leading Q becomes ^ (C5H5NO2, Q less NH3); a Q
            ' anywhere else keeps its full formula.
            If i = 0 AndAlso TestChar = "Q" AndAlso chkPyroGlutamate.Checked = True Then TestChar = "^"
            txtModSeq = txtModSeq & TestChar
        Next

        TestChar = ""

        ' The argument 1 lets GetMass add the N-terminal acetyl group when that option is set,
        ' since this is the whole chain with its N-terminus.
        ProtMass = GetMass(txtModSeq, 1)

        'Add Ethyl groups to N-terminus if checkbox selected
        If chkbxNtermEthyl.Checked = True Then
            ' The diethyl masses are C4H8 built from the element masses used in GetMass: 4 × 12 +
            ' 8 × 1.0078250321 = 56.0626002568 for 12-C, and 4 × 13.0033548378 + 8 × 1.0078250321
            ' = 60.0760196080 for 13-C. These monoisotopic values are added the same way in
            ' average mode.
            If rdbC12diethyl.Checked = True Then
                ProtMass = ProtMass + 56.0626002568
            Else
                ProtMass = ProtMass + 60.0760196080
            End If
        End If

        ' GetNumber rounds to four decimals and pads values under 1000 with leading spaces so the
        ' boxes line up.
        txbMass.Text = GetNumber(ProtMass)
        ' Worked example for G alone in monoisotopic mode: M = 75.0320284099 gives 1+ =
        ' 76.0393048621, 2+ = (75.0320284099 + 2.014552904382) / 2 = 38.5232906571 and 3+ =
        ' (75.0320284099 + 3.021829356573) / 3 = 26.0179525888.
        txbmz1.Text = GetNumber(ProtMass + conProtonMass)
        txbmz2.Text = GetNumber((ProtMass + 2 * conProtonMass) / 2)
        txbmz3.Text = GetNumber((ProtMass + 3 * conProtonMass) / 3)

        ' The ion table uses only monoisotopic constants, so it is built and its box enabled only
        ' in that mode; otherwise the box shows a notice and is disabled.
        If RdbMonoisotopicMass.Checked Then
            txbIons.Enabled = True
            ' The modified sequence is passed, so the $ and ^ substitutions also apply to every
            ' fragment.
            txbIons.Text = GetIons(txtModSeq)
        Else
            txbIons.Text = "Product ions are only displayed when the monoisotopic mass selection is active"
            txbIons.Enabled = False
        End If
        'Initialize element numbers to zero
        structFormula.intCarbon = 0
        ' GetMass has already zeroed these counts before returning, so here they are set to zero
        ' once more.
        structFormula.intHydrogen = 0
        structFormula.intNitrogen = 0
        structFormula.intOxygen = 0
        structFormula.intSulfur = 0
        structFormula.intSelenium = 0
        structFormula.intSelenium78 = 0
        structFormula.intSelenium80 = 0
        structFormula.intRKcarbon = 0
        structFormula.intRKnitrogen = 0
        structFormula.intPhosphorus = 0
        ' The time stamp marks the latest calculation, as txbSequence_TextChanged does for the
        ' latest edit.
        ToolStripStatusLabel2.Text = Now 'most recent time tabulation
        '##############  Initialize all variables to 0  #############
        ProtMass = 0
        ' ProtMass and txtModSeq are emptied so nothing from this click is read by the next one.
        txtModSeq = ""

    End Sub

    ''' <summary>
    ''' Filters the raw text one character at a time, upper-casing first so lower-case codes are
    ''' accepted. Known codes are copied in order; characters that match no Case, such as digits,
    ''' spaces and line breaks, are skipped without a message. A forbidden symbol, or B while the
    ''' user mass option is off, shows a message and returns an empty string at once, which callers
    ''' treat as a stop. Example: "pep tide1" becomes "PEPTIDE", while "PEP-TIDE" returns an empty
    ''' string after a message naming the minus sign.
    ''' </summary>
    Private Function SanitizeSequence(ByVal txtRawSequence As String) As String

        Dim TestChar As Char = ""
        Dim i As Integer = 0
        Dim strValidSeq As String = ""


        '   Screen for wrong residue code 

        For i = 0 To Len(txtRawSequence) - 1
            TestChar = UCase(txtRawSequence.Chars(i))

            ' Each accepted code except B has a matching Case in GetFormula; B is handled in
            ' GetMass. The symbols $ and ^ are accepted here too, so they can be typed directly as
            ' well as produced by the options.
            Select Case TestChar

                Case "A"
                    strValidSeq = strValidSeq & "A"

                Case "D"
                    strValidSeq = strValidSeq & "D"

                Case "E"
                    strValidSeq = strValidSeq & "E"

                Case "F"
                    strValidSeq = strValidSeq & "F"

                Case "G"
                    strValidSeq = strValidSeq & "G"

                Case "H"
                    strValidSeq = strValidSeq & "H"

                Case "I"
                    strValidSeq = strValidSeq & "I"

                Case "K"
                    strValidSeq = strValidSeq & "K"

                Case "L"
                    strValidSeq = strValidSeq & "L"

                Case "M"
                    strValidSeq = strValidSeq & "M"

                Case "N"
                    strValidSeq = strValidSeq & "N"

                Case "P"
                    strValidSeq = strValidSeq & "P"

                Case "Q"
                    strValidSeq = strValidSeq & "Q"

                Case "R"
                    strValidSeq = strValidSeq & "R"

                Case "S"
                    strValidSeq = strValidSeq & "S"

                Case "T"
                    strValidSeq = strValidSeq & "T"

                Case "V"
                    strValidSeq = strValidSeq & "V"

                Case "W"
                    strValidSeq = strValidSeq & "W"

                Case "Y"
                    strValidSeq = strValidSeq & "Y"

                Case "U"
                    strValidSeq = strValidSeq & "U"

                Case "X"
                    strValidSeq = strValidSeq & "X"

                Case "Z"
                    strValidSeq = strValidSeq & "Z"

                Case "*"
                    strValidSeq = strValidSeq & "*"

                Case "#"
                    strValidSeq = strValidSeq & "#"

                Case "@"
                    strValidSeq = strValidSeq & "@"

                Case "$"
                    strValidSeq = strValidSeq & "$"

                Case "^"
                    strValidSeq = strValidSeq & "^"

                Case "C"
                    strValidSeq = strValidSeq & "C"

                Case "O"
                    strValidSeq = strValidSeq & "O"

                Case "B"
                    ' B is accepted only while the user mass option is on; otherwise the whole
                    ' sequence is rejected rather than the B dropped, so a mass is never shown
                    ' with a B left out.
                    If chbUserDefinedMass.Checked = False Then
                        MessageBox.Show("Invalid residue code: " & TestChar)
                        strValidSeq = ""
                        Return strValidSeq
                    Else
                        strValidSeq = strValidSeq & "B"
                    End If

                Case "J"
                    strValidSeq = strValidSeq & "J"

                Case "~"
                    ' This case and each symbol case below it empty the result, name the offending
                    ' character in an error box and return at once, so later characters are not
                    ' examined.
                    strValidSeq = ""
                    MessageBox.Show("Check for invalid residue code in sequence:   " & vbCrLf & vbTab & vbTab & TestChar, "Error:  Unknown residue code.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return strValidSeq

                Case "!"
                    strValidSeq = strValidSeq & "!"

                Case "%"
                    strValidSeq = strValidSeq & "%"

                Case "&"
                    strValidSeq = ""
                    MessageBox.Show("Check for invalid residue code in sequence:   " & vbCrLf & vbTab & vbTab & TestChar, "Error:  Unknown residue code.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return strValidSeq

                Case "("
                    strValidSeq = ""
                    MessageBox.Show("Check for invalid residue code in sequence:   " & vbCrLf & vbTab & vbTab & TestChar, "Error:  Unknown residue code.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return strValidSeq

                Case ")"
                    strValidSeq = ""
                    MessageBox.Show("Check for invalid residue code in sequence:   " & vbCrLf & vbTab & vbTab & TestChar, "Error:  Unknown residue code.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return strValidSeq

                Case "<"
                    strValidSeq = ""
                    MessageBox.Show("Check for invalid residue code in sequence:   " & vbCrLf & vbTab & vbTab & TestChar, "Error:  Unknown residue code.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return strValidSeq

                Case ">"
                    strValidSeq = ""
                    MessageBox.Show("Check for invalid residue code in sequence:   " & vbCrLf & vbTab & vbTab & TestChar, "Error:  Unknown residue code.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return strValidSeq


                Case "/"
                    strValidSeq = ""
                    MessageBox.Show("Check for invalid residue code in sequence:   " & vbCrLf & vbTab & vbTab & TestChar, "Error:  Unknown residue code.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return strValidSeq

                Case "?"
                    strValidSeq = ""
                    MessageBox.Show("Check for invalid residue code in sequence:   " & vbCrLf & vbTab & vbTab & TestChar, "Error:  Unknown residue code.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return strValidSeq

                Case "`"
                    strValidSeq = ""
                    MessageBox.Show("Check for invalid residue code in sequence:   " & vbCrLf & vbTab & vbTab & TestChar, "Error:  Unknown residue code.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return strValidSeq

                Case "{"
                    strValidSeq = ""
                    MessageBox.Show("Check for invalid residue code in sequence:   " & vbCrLf & vbTab & vbTab & TestChar, "Error:  Unknown residue code.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return strValidSeq

                Case "}"
                    strValidSeq = ""
                    MessageBox.Show("Check for invalid residue code in sequence:   " & vbCrLf & vbTab & vbTab & TestChar, "Error:  Unknown residue code.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return strValidSeq

                Case "|"
                    strValidSeq = ""
                    MessageBox.Show("Check for invalid residue code in sequence:   " & vbCrLf & vbTab & vbTab & TestChar, "Error:  Unknown residue code.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return strValidSeq

                Case "["
                    strValidSeq = ""
                    MessageBox.Show("Check for invalid residue code in sequence:   " & vbCrLf & vbTab & vbTab & TestChar, "Error:  Unknown residue code.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return strValidSeq

                Case "]"
                    strValidSeq = ""
                    MessageBox.Show("Check for invalid residue code in sequence:   " & vbCrLf & vbTab & vbTab & TestChar, "Error:  Unknown residue code.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return strValidSeq

                Case "+"
                    strValidSeq = ""
                    MessageBox.Show("Check for invalid residue code in sequence:   " & vbCrLf & vbTab & vbTab & TestChar, "Error:  Unknown residue code.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return strValidSeq

                Case "-"
                    strValidSeq = ""
                    MessageBox.Show("Check for invalid residue code in sequence:   " & vbCrLf & vbTab & vbTab & TestChar, "Error:  Unknown residue code.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return strValidSeq

                Case ","
                    strValidSeq = ""
                    MessageBox.Show("Check for invalid residue code in sequence:   " & vbCrLf & vbTab & vbTab & TestChar, "Error:  Unknown residue code.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return strValidSeq

                Case "."
                    strValidSeq = ""
                    MessageBox.Show("Check for invalid residue code in sequence:   " & vbCrLf & vbTab & vbTab & TestChar, "Error:  Unknown residue code.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return strValidSeq

                Case ":"
                    strValidSeq = ""
                    MessageBox.Show("Check for invalid residue code in sequence:   " & vbCrLf & vbTab & vbTab & TestChar, "Error:  Unknown residue code.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return strValidSeq

                Case ";"
                    strValidSeq = ""
                    MessageBox.Show("Check for invalid residue code in sequence:   " & vbCrLf & vbTab & vbTab & TestChar, "Error:  Unknown residue code.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return strValidSeq

                ' Chr(34) is the double quote character, written this way because a bare quote
                ' cannot sit inside the Case string.
                Case Chr(34)
                    strValidSeq = ""
                    MessageBox.Show("Check for invalid residue code in sequence:   " & vbCrLf & vbTab & vbTab & TestChar, "Error:  Unknown residue code.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return strValidSeq
                Case "_"
                    strValidSeq = ""
                    MessageBox.Show("Check for invalid residue code in sequence:   " & vbCrLf & vbTab & vbTab & TestChar, "Error:  Unknown residue code.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return strValidSeq

                Case "="
                    strValidSeq = ""
                    MessageBox.Show("Check for invalid residue code in sequence:   " & vbCrLf & vbTab & vbTab & TestChar, "Error:  Unknown residue code.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return strValidSeq
            End Select
        Next i
        ' Reached only when no rejecting character was met; the result can still be empty if every
        ' character was skipped.
        Return strValidSeq


    End Function

    ''' <summary>
    ''' Gets a sequence mass by adding element counts and multiplying by element masses, so the
    ''' result follows the mass mode, N-15, labelled K/R, acetyl and user mass controls at the
    ''' moment of the call. Acetyl = 1 marks a piece that keeps the N-terminus: btnFindMass_Click
    ''' and the b ions in GetIons pass 1, the y ions pass 0. One water is added even for an empty
    ''' sequence, and GetIons subtracts it again to get residue sums.
    ''' </summary>
    Private Function GetMass(ByVal txtSeq As String, ByVal Acetyl As Integer) As Double
        Dim i As Integer = 0 'Sequence index 
        Dim dblMass As Double = 0     'sequence mass
        ' This 13-C mass applies to intRKcarbon in both mass modes.
        Dim conMC13 As Double = 13.0033548378 ' 13-C isotope for K and R
        Dim dblUserMass As Double = 0 ' add user defined mass for B residues
        Dim conMH As Double = 0       ' Hydrogen mass
        Dim ResBase As String = ""      ' variable to  hold residue names or codes
        Dim conMN As Double = 0       ' Nitrogen mass
        ' This 15-N mass prices the labelled K and R nitrogens in both modes, and replaces every
        ' other nitrogen too when the N-15 option is checked.
        Dim conMN15 As Double = 15.0001088984   '  ###  Nitrogen 15 isotopic label

        Dim conMC As Double = 0       'Carbon mass
        Dim conMH2O As Double = 0     'Mass of water
        Dim conMO As Double = 0
        Dim conMS As Double = 0
        Dim conMSe1 As Double = 0
        Dim conMSe78 As Double = 0
        Dim conMSe80 As Double = 0
        Dim conMP31 As Double = 0

        'Distrubute the compound amounts per element into the generic formula
        For i = 0 To Len(txtSeq) - 1
            ResBase = UCase(txtSeq.Chars(i))
            'Add in any user defined masses
            If ResBase = "B" Then
                ' Each B adds the user mass once, so a sequence or fragment with k B codes adds it
                ' k times. The mass is converted with CDbl here, which depends on the IsNumeric
                ' check in btnFindMass_Click.
                dblUserMass += CDbl(txbAddMass.Text)
                ' Each B is counted as the residue typed in txbUserResidue plus the user mass.
                ' GetFormula matches only single codes, so a blank, unknown or multi-character
                ' entry adds no atoms and that B adds the user mass alone.
                ResBase = UCase(txbUserResidue.Text)
            End If
            ' GetFormula returns all zero counts for any code it does not match, so such a
            ' character adds nothing.
            structReturnFormula = GetFormula(ResBase)
            structFormula.intCarbon += structReturnFormula.intCarbon
            structFormula.intHydrogen += structReturnFormula.intHydrogen
            structFormula.intNitrogen += structReturnFormula.intNitrogen
            structFormula.intOxygen += structReturnFormula.intOxygen
            structFormula.intSulfur += structReturnFormula.intSulfur
            structFormula.intSelenium += structReturnFormula.intSelenium
            structFormula.intSelenium78 += structReturnFormula.intSelenium78
            structFormula.intSelenium80 += structReturnFormula.intSelenium80
            structFormula.intRKcarbon += structReturnFormula.intRKcarbon
            structFormula.intRKnitrogen += structReturnFormula.intRKnitrogen
            structFormula.intPhosphorus += structReturnFormula.intPhosphorus
        Next i

        'Add N-terminal acetyl group if checkbox selected
        If Acetyl = 1 AndAlso Chb_Acetylation.Checked Then
            ' Acetyl adds C2H2O, which is 2 × 12 + 2 × 1.0078250321 + 15.9949146221 =
            ' 42.0105646863 in monoisotopic mode.
            structFormula.intCarbon += 2
            structFormula.intOxygen += 1
            structFormula.intHydrogen += 2
        End If

        'Assign average masses
        If RdbAverageMass.Checked = True Then
            ' Average element masses. With the N-15 option the nitrogen mass is the 15-N isotope
            ' mass in either mode.
            conMC = 12.0107
            conMH = 1.00794
            conMO = 15.9994
            conMS = 32.065
            conMSe1 = 78.96
            conMSe78 = 77.9173095 'Dummy values for avg masses based on atoms
            conMSe80 = 79.9165218   'Dummy values for avg masses based on atoms
            conMP31 = 30.973761
            'Check for N-15 labeled backbone
            If ckbN15.Checked = False Then
                conMN = 14.0067
            Else
                conMN = conMN15
            End If
        Else
            'Assign monoisotopic masses
            RdbMonoisotopicMass.Checked = True
            ' Monoisotopic masses of single isotopes; in this mode the general selenium count is
            ' priced at the 80-Se mass.
            conMC = 12.0
            conMH = 1.0078250321
            conMO = 15.99491462210
            conMS = 31.972070690
            conMSe80 = 79.9165218
            conMSe78 = 77.9173095
            conMSe1 = conMSe80
            conMP31 = 30.97376151
            'Check for N-15 labeled backbone
            If ckbN15.Checked = False Then
                conMN = 14.0030740052
            Else
                conMN = conMN15
            End If
        End If

        ' Water comes to 18.0105646863 in monoisotopic mode (2 × 1.0078250321 + 15.9949146221) and
        ' 18.01528 in average mode.
        conMH2O = conMH * 2 + conMO    'Add water to final mass

        ' GetFormula holds residue formulas with the water already removed, so one water (conMH2O)
        ' is added once for the whole chain. Example for "G" in monoisotopic mode: 2×12 +
        ' 3×1.0078250321 + 14.0030740052 + 15.9949146221 = 57.0214637236, plus water
        ' 18.0105646863, gives 75.0320284099.
        dblMass = conMC * structFormula.intCarbon + conMH * structFormula.intHydrogen + conMN * structFormula.intNitrogen + conMO * structFormula.intOxygen + _
                  conMS * structFormula.intSulfur + conMSe1 * structFormula.intSelenium + conMSe78 * structFormula.intSelenium78 + conMSe80 * structFormula.intSelenium80 + _
                  conMH2O + dblUserMass + conMC13 * structFormula.intRKcarbon + _
                  conMN15 * structFormula.intRKnitrogen + _
                  conMP31 * structFormula.intPhosphorus

        'Initialize element numbers to zero
        structFormula.intCarbon = 0
        ' This reset keeps structFormula at zero between calls, which GetIons relies on because it
        ' calls this method twice per row.
        structFormula.intHydrogen = 0
        structFormula.intNitrogen = 0
        structFormula.intOxygen = 0
        structFormula.intSulfur = 0
        structFormula.intSelenium = 0
        structFormula.intSelenium78 = 0
        structFormula.intSelenium80 = 0
        structFormula.intRKcarbon = 0
        structFormula.intRKnitrogen = 0
        structFormula.intPhosphorus = 0

        Return dblMass

    End Function
    ''' <summary>
    ''' Returns the element counts of one residue code as it sits in a chain, the free amino acid
    ''' less one water, since GetMass adds the water back once per chain. Input that matches no
    ''' Case, an empty string included, falls through the Select with no Case Else and returns all
    ''' zero counts, because a new NumberOfElements starts at zero.
    ''' </summary>
    Private Function GetFormula(ByVal strResidue As String) As NumberOfElements
        Dim returnValue As NumberOfElements

        Select Case strResidue
            Case "A"
                ' Alanine is C3H5NO: 3 × 12 + 5 × 1.0078250321 + 14.0030740052 + 15.9949146221 =
                ' 71.0371137878 in monoisotopic mode.
                returnValue.intCarbon += 3
                returnValue.intHydrogen += 5
                returnValue.intNitrogen += 1
                returnValue.intOxygen += 1
                returnValue.intSulfur += 0
                returnValue.intSelenium += 0
                returnValue.intSelenium78 += 0
                returnValue.intSelenium80 += 0

            Case "D"
                returnValue.intCarbon += 4
                returnValue.intHydrogen += 5
                returnValue.intNitrogen += 1
                returnValue.intOxygen += 3
                returnValue.intSulfur += 0
                returnValue.intSelenium += 0
                returnValue.intSelenium78 += 0
                returnValue.intSelenium80 += 0

            Case "E"
                returnValue.intCarbon += 5
                returnValue.intHydrogen += 7
                returnValue.intNitrogen += 1
                returnValue.intOxygen += 3
                returnValue.intSulfur += 0
                returnValue.intSelenium += 0
                returnValue.intSelenium78 += 0
                returnValue.intSelenium80 += 0


            Case "F"
                returnValue.intCarbon += 9
                returnValue.intHydrogen += 9
                returnValue.intNitrogen += 1
                returnValue.intOxygen += 1
                returnValue.intSulfur += 0
                returnValue.intSelenium += 0
                returnValue.intSelenium78 += 0
                returnValue.intSelenium80 += 0

            Case "G"
                returnValue.intCarbon += 2
                returnValue.intHydrogen += 3
                returnValue.intNitrogen += 1
                returnValue.intOxygen += 1
                returnValue.intSulfur += 0
                returnValue.intSelenium += 0
                returnValue.intSelenium78 += 0
                returnValue.intSelenium80 += 0

            Case "H"
                returnValue.intCarbon += 6
                returnValue.intHydrogen += 7
                returnValue.intNitrogen += 3
                returnValue.intOxygen += 1
                returnValue.intSulfur += 0
                returnValue.intSelenium += 0
                returnValue.intSelenium78 += 0
                returnValue.intSelenium80 += 0

            Case "I"
                returnValue.intCarbon += 6
                returnValue.intHydrogen += 11
                returnValue.intNitrogen += 1
                returnValue.intOxygen += 1
                returnValue.intSulfur += 0
                returnValue.intSelenium += 0
                returnValue.intSelenium78 += 0
                returnValue.intSelenium80 += 0

            Case "K"
                ' With the labelled K/R option the six carbons and two nitrogens move into
                ' intRKcarbon and intRKnitrogen, so GetMass prices them at 13.0033548378 and
                ' 15.0001088984, while hydrogen and oxygen stay as in the unlabelled branch. In
                ' monoisotopic mode this makes K heavier by 6 × 1.0033548378 + 2 × 0.9970348932 =
                ' 8.0141988132.
                If chbRandK.Checked = True Then
                    returnValue.intCarbon += 0
                    returnValue.intHydrogen += 12 'Hydrogens replaced with deuterium in K-8/R-10
                    returnValue.intNitrogen += 0
                    returnValue.intOxygen += 1
                    returnValue.intSulfur += 0
                    returnValue.intSelenium += 0
                    returnValue.intSelenium78 += 0
                    returnValue.intSelenium80 += 0
                    returnValue.intRKcarbon += 6
                    returnValue.intRKnitrogen += 2

                Else
                    returnValue.intCarbon += 6
                    returnValue.intHydrogen += 12
                    returnValue.intNitrogen += 2
                    returnValue.intOxygen += 1
                    returnValue.intSulfur += 0
                    returnValue.intSelenium += 0
                    returnValue.intSelenium78 += 0
                    returnValue.intSelenium80 += 0

                End If

            Case "L"
                returnValue.intCarbon += 6
                returnValue.intHydrogen += 11
                returnValue.intNitrogen += 1
                returnValue.intOxygen += 1
                returnValue.intSulfur += 0
                returnValue.intSelenium += 0
                returnValue.intSelenium78 += 0
                returnValue.intSelenium80 += 0


            Case "M"
                returnValue.intCarbon += 5
                returnValue.intHydrogen += 9
                returnValue.intNitrogen += 1
                returnValue.intOxygen += 1
                returnValue.intSulfur += 1
                returnValue.intSelenium += 0
                returnValue.intSelenium78 += 0
                returnValue.intSelenium80 += 0

            Case "N"
                returnValue.intCarbon += 4
                returnValue.intHydrogen += 6
                returnValue.intNitrogen += 2
                returnValue.intOxygen += 2
                returnValue.intSulfur += 0
                returnValue.intSelenium += 0
                returnValue.intSelenium78 += 0
                returnValue.intSelenium80 += 0

            Case "P"
                returnValue.intCarbon += 5
                returnValue.intHydrogen += 7
                returnValue.intNitrogen += 1
                returnValue.intOxygen += 1
                returnValue.intSulfur += 0
                returnValue.intSelenium += 0
                returnValue.intSelenium78 += 0
                returnValue.intSelenium80 += 0

            Case "Q"
                returnValue.intCarbon += 5
                returnValue.intHydrogen += 8
                returnValue.intNitrogen += 2
                returnValue.intOxygen += 2
                returnValue.intSulfur += 0
                returnValue.intSelenium += 0
                returnValue.intSelenium78 += 0
                returnValue.intSelenium80 += 0

            Case "R"
                ' Same labelling for R with four nitrogens, which in monoisotopic mode makes it
                ' heavier by 6 × 1.0033548378 + 4 × 0.9970348932 = 10.0082685996.
                If chbRandK.Checked = True Then
                    returnValue.intCarbon += 0
                    returnValue.intHydrogen += 12 'Hydrogens replaced with deuterium in K-8/R-10
                    returnValue.intNitrogen += 0
                    returnValue.intOxygen += 1
                    returnValue.intSulfur += 0
                    returnValue.intSelenium += 0
                    returnValue.intSelenium78 += 0
                    returnValue.intSelenium80 += 0
                    returnValue.intRKcarbon += 6
                    returnValue.intRKnitrogen += 4

                Else
                    returnValue.intCarbon += 6
                    returnValue.intHydrogen += 12
                    returnValue.intNitrogen += 4
                    returnValue.intOxygen += 1
                    returnValue.intSulfur += 0
                    returnValue.intSelenium += 0
                    returnValue.intSelenium78 += 0
                    returnValue.intSelenium80 += 0

                End If

            Case "S"
                returnValue.intCarbon += 3
                returnValue.intHydrogen += 5
                returnValue.intNitrogen += 1
                returnValue.intOxygen += 2
                returnValue.intSulfur += 0
                returnValue.intSelenium += 0
                returnValue.intSelenium78 += 0
                returnValue.intSelenium80 += 0


            Case "T"
                returnValue.intCarbon += 4
                returnValue.intHydrogen += 7
                returnValue.intNitrogen += 1
                returnValue.intOxygen += 2
                returnValue.intSulfur += 0
                returnValue.intSelenium += 0
                returnValue.intSelenium78 += 0
                returnValue.intSelenium80 += 0

            Case "V"
                returnValue.intCarbon += 5
                returnValue.intHydrogen += 9
                returnValue.intNitrogen += 1
                returnValue.intOxygen += 1
                returnValue.intSulfur += 0
                returnValue.intSelenium += 0
                returnValue.intSelenium78 += 0
                returnValue.intSelenium80 += 0

            Case "W"
                returnValue.intCarbon += 11
                returnValue.intHydrogen += 10
                returnValue.intNitrogen += 2
                returnValue.intOxygen += 1
                returnValue.intSulfur += 0
                returnValue.intSelenium += 0
                returnValue.intSelenium78 += 0
                returnValue.intSelenium80 += 0

            Case "Y"
                returnValue.intCarbon += 9
                returnValue.intHydrogen += 9
                returnValue.intNitrogen += 1
                returnValue.intOxygen += 2
                returnValue.intSulfur += 0
                returnValue.intSelenium += 0
                returnValue.intSelenium78 += 0
                returnValue.intSelenium80 += 0

            Case "U"      'Selenocystein: atom replacement
                ' U, X and Z share C3H5NO plus one selenium and differ only in which selenium
                ' field they fill: general, 78 or 80. In monoisotopic mode the general field is
                ' priced at the 80-Se mass, so U and Z get the same mass there.
                returnValue.intCarbon += 3
                returnValue.intHydrogen += 5
                returnValue.intNitrogen += 1
                returnValue.intOxygen += 1
                returnValue.intSulfur += 0
                returnValue.intSelenium += 1
                returnValue.intSelenium78 += 0
                returnValue.intSelenium80 += 0


            Case "X"      'Selenocystein: atom replacement
                returnValue.intCarbon += 3
                returnValue.intHydrogen += 5
                returnValue.intNitrogen += 1
                returnValue.intOxygen += 1
                returnValue.intSulfur += 0
                returnValue.intSelenium += 0
                returnValue.intSelenium78 += 1
                returnValue.intSelenium80 += 0


            Case "Z"      'Selenocystein: atom replacement
                returnValue.intCarbon += 3
                returnValue.intHydrogen += 5
                returnValue.intNitrogen += 1
                returnValue.intOxygen += 1
                returnValue.intSulfur += 0
                returnValue.intSelenium += 0
                returnValue.intSelenium78 += 0
                returnValue.intSelenium80 += 1

            Case "*"      'Carboxymethyl derivative of Selenocysteine
                ' The carboxymethyl codes *, # and @ are the matching selenocysteine formula plus
                ' C2H2O2, giving C5H7NO3 with the same split over the three selenium fields as U,
                ' Z and X.
                returnValue.intCarbon += 5
                returnValue.intHydrogen += 7
                returnValue.intNitrogen += 1
                returnValue.intOxygen += 3
                returnValue.intSulfur += 0
                returnValue.intSelenium += 1
                returnValue.intSelenium78 += 0
                returnValue.intSelenium80 += 0

            Case "#"      'Carboxymethyl derivative of Se80-Selenocysteine
                returnValue.intCarbon += 5
                returnValue.intHydrogen += 7
                returnValue.intNitrogen += 1
                returnValue.intOxygen += 3
                returnValue.intSulfur += 0
                returnValue.intSelenium += 0
                returnValue.intSelenium78 += 0
                returnValue.intSelenium80 += 1

            Case "@"      'Carboxymethyl derivative of Se78-Selenocysteine
                returnValue.intCarbon += 5
                returnValue.intHydrogen += 7
                returnValue.intNitrogen += 1
                returnValue.intOxygen += 3
                returnValue.intSulfur += 0
                returnValue.intSelenium += 0
                returnValue.intSelenium78 += 1
                returnValue.intSelenium80 += 0

            Case "$"      'Carboxyamidomethyl cysteine
                ' Reached when the alkylation option rewrites C, or when $ is typed directly.
                returnValue.intCarbon += 5
                returnValue.intHydrogen += 8
                returnValue.intNitrogen += 2
                returnValue.intOxygen += 2
                returnValue.intSulfur += 1
                returnValue.intSelenium += 0
                returnValue.intSelenium78 += 0
                returnValue.intSelenium80 += 0
            Case "^"      'N-terminal Pyro-glutamate: Q less NH3
                ' Reached when btnFindMass_Click rewrites a leading Q, or when ^ is typed
                ' directly, in which case it gets this formula at any position.
                returnValue.intCarbon += 5
                returnValue.intHydrogen += 5
                returnValue.intNitrogen += 1
                returnValue.intOxygen += 2
                returnValue.intSulfur += 0
                returnValue.intSelenium += 0
                returnValue.intSelenium78 += 0
                returnValue.intSelenium80 += 0

            Case "C"
                returnValue.intCarbon += 3
                returnValue.intHydrogen += 5
                returnValue.intNitrogen += 1
                returnValue.intOxygen += 1
                returnValue.intSulfur += 1
                returnValue.intSelenium += 0
                returnValue.intSelenium78 += 0
                returnValue.intSelenium80 += 0

            Case "O"
                ' O is counted as C12H19N3O2.
                returnValue.intCarbon += 12
                returnValue.intHydrogen += 19
                returnValue.intNitrogen += 3
                returnValue.intOxygen += 2
                returnValue.intSulfur += 0
                returnValue.intSelenium += 0
                returnValue.intSelenium78 += 0
                returnValue.intSelenium80 += 0

            Case "J"
                ' J, ! and % are S, T and Y plus HPO3; for example S (C3H5NO2) plus HPO3 gives
                ' C3H6NO5P, and the phosphorus is priced at 30.97376151 in monoisotopic mode.
                returnValue.intCarbon += 3
                returnValue.intHydrogen += 6
                returnValue.intNitrogen += 1
                returnValue.intOxygen += 5
                returnValue.intSulfur += 0
                returnValue.intSelenium += 0
                returnValue.intSelenium78 += 0
                returnValue.intSelenium80 += 0
                returnValue.intPhosphorus += 1

            Case "!"
                returnValue.intCarbon += 4
                returnValue.intHydrogen += 8
                returnValue.intNitrogen += 1
                returnValue.intOxygen += 5
                returnValue.intSulfur += 0
                returnValue.intSelenium += 0
                returnValue.intSelenium78 += 0
                returnValue.intSelenium80 += 0
                returnValue.intPhosphorus += 1
            Case "%"
                returnValue.intCarbon += 9
                returnValue.intHydrogen += 10
                returnValue.intNitrogen += 1
                returnValue.intOxygen += 5
                returnValue.intSulfur += 0
                returnValue.intSelenium += 0
                returnValue.intSelenium78 += 0
                returnValue.intSelenium80 += 0
                returnValue.intPhosphorus += 1

        End Select
        Return returnValue

    End Function
    ''' <summary>
    ''' Builds the tab-separated product-ion table as one string, with one row per residue position.
    ''' All constants are monoisotopic, which is why btnFindMass_Click only calls this in
    ''' monoisotopic mode.
    ''' </summary>
    Private Function GetIons(ByVal txtIonSeq As String) As String

        ' Each row calls GetMass twice, once on a prefix and once on a suffix, so the work grows
        ' with the square of the sequence length. The variables below hold one row's values and
        ' are overwritten on each pass.
        Dim dblBicMS As Double = 0          ' b 1+ monoisotopic mass
        Dim dblBMS As Double = 0            ' b ion base mass
        Dim dblBS2 As Double = 0            ' monoisotopic mass of b 2+ ion
        Dim dblBS3 As Double = 0            ' monoisotopic mass of b 3+ ion
        Dim dblCS1 As Double = 0            ' monoisotopic mass of c 1+ ion
        Dim dblCS2 As Double = 0            ' monoisotopic mass of c 2+ ion
        Dim dblCS3 As Double = 0            ' monoisotopic mass of c 3+ ion

        Dim dblYicMS As Double = 0          ' y 1+ monoisotopic mass
        Dim dblYMS As Double = 0            ' y ion base mass
        Dim dblYS2 As Double = 0            ' monoisotopic mass of y 2+ ion
        Dim dblYS3 As Double = 0            ' monoisotopic mass of y 3+ ion
        Dim dblZS1 As Double = 0            ' monoisotopic mass of z-ETD ion
        Dim dblZpS1 As Double = 0           ' monoisotopic mass of z-CID ion
        Dim dblWaterMS As Double = 0        ' Monoisotopic mass of water

        Dim intLoop As Integer = 0          ' for loop counting
        Dim conMH As Double = 1.0078250321  'Hydrogen mass
        Dim conMN As Double = 0             'Mass of either N-15 or N- 14
        Dim conMO As Double = 15.9949146221 'Mass of O-16
        Dim BaseIonSeq As String = ""       'Sequence of b ions
        Dim YIonSeq As String = ""          'Sequence of y and z ions
        Dim IonTable As String = ""         'Table of product ions
        Dim NextResidue As String = ""      'The n+1 residue after the b ion
        Dim ScreenN15Seq As String = ""     'string used to screen for N-15 or C-13 labeled residues in K and R
        Dim strBIndexSpace As String = ""   'Leading space for a one-digit b index
        Dim strYIndexSpace As String = ""   'Leading space for a one-digit y index
        Dim dblNtermEthyl As Double = 0     'If N-terminal diethylation desired, add second ethyl at 56/60 amu (12 vs 13 C)


        ' Nitrogen starts from the N-15 option; the c and z steps below pick it again per row for
        ' labelled K and R.
        If ckbN15.Checked = False Then
            conMN = 14.0030740052
        Else
            conMN = 15.0001088984
        End If

        ' Same monoisotopic water that GetMass adds, so subtracting it leaves the bare residue
        ' sum.
        dblWaterMS = conMH * 2 + conMO

        'create column heading on first line of sequence output
        IonTable = "b-ion" & vbTab & "  b(1+)   " & vbTab & "  b(2+)   " & vbTab & "  b(3+)   " & vbTab & "  c(1+)   " & vbTab & "b seq" & GetSpaces(5, Len(SanitizeSequence(txbSequence.Text))) & vbTab & "y-ion" & vbTab & "  y(1+)   " & vbTab & "  y(2+)   " & vbTab & "  y(3+)   " & vbTab & "  z-CID " & vbTab & "  z-ETD " & vbTab & "y seq   " & vbCrLf 'Setup in columns

        ' Row i pairs the prefix of the first i residues with the suffix that starts at residue i,
        ' so both contain residue i. Example for "GAG" at i = 2: prefix "GA", suffix "AG", y index
        ' 2.
        For intLoop = 1 To Len(txtIonSeq)
            BaseIonSeq = Strings.Left(txtIonSeq, intLoop)              'Left side of mass fragment
            ' Strings.Right takes n − i + 1 characters, so i = 1 gives the whole sequence and i =
            ' n only the last residue.
            YIonSeq = Strings.Right(txtIonSeq, Len(txtIonSeq) - intLoop + 1)

            ' When i = n, Left returns the whole string and this yields the last residue itself.
            ' Example: "PEPTIDE" with i = 2 gives "P".
            NextResidue = Strings.Right(Strings.Left(txtIonSeq, intLoop + 1), 1)         'Get the n+1 residue

            ' The first residue of the suffix, which is residue i; it decides the z nitrogen and
            ' whether the z columns are dashed for P.
            ScreenN15Seq = Strings.Left(Strings.Right(txtIonSeq, Len(txtIonSeq) - intLoop + 1), 1)

            'Compute N-terminal ethylation if the checkbox is set
            If chkbxNtermEthyl.Checked = True Then
                If rdbC12diethyl.Checked = True Then
                    ' This is the same diethyl mass that btnFindMass_Click adds to the whole
                    ' peptide. It is added to every b-ion base.
                    dblNtermEthyl = 56.0626002568  'Diethylation of N-terminus breakdown   C-12 vs C-13 isotopes
                Else
                    dblNtermEthyl = 60.0760196080  'Diethylation of N-terminus breakdown   C-12 vs C-13 isotopes
                End If
            Else
                dblNtermEthyl = 0
            End If

            'Set b ion mass based on GetMass
            dblBMS = GetMass(BaseIonSeq, 1) - dblWaterMS + dblNtermEthyl

            'Set b 1+, 2+ and 3+ molecular masses  
            dblBicMS = dblBMS + conProtonMass
            ' Monoisotopic example for prefix "GA": residue sum 57.0214637236 + 71.0371137878 =
            ' 128.0585775114, so b(1+) = 129.0658539636 and b(2+) = (128.0585775114 +
            ' 2.014552904382) / 2 = 65.0365652079.
            dblBS2 = (dblBMS + 2.014552904382) / 2
            dblBS3 = (dblBMS + 3.021829356573) / 3

            ' Passing 0 keeps the acetyl group off the suffix, which does not hold the N-terminus;
            ' the diethyl mass is likewise left out.
            dblYMS = GetMass(YIonSeq, 0) - dblWaterMS  'get base residue mass for Y ion

            'Set y-series ions by their charge state 
            dblYicMS = dblYMS + 2 * conMH + conMO + conProtonMass
            ' Continuing the example, suffix "AG" has residue sum 128.0585775114, so y(1+) =
            ' 128.0585775114 + 18.0105646863 + 1.007276452191 = 147.0764186499.
            dblYS2 = (dblYMS + 2 * conMH + conMO + 2.014552904382) / 2
            dblYS3 = (dblYMS + 2 * conMH + conMO + 3.021829356573) / 3

            'check for K or R with isotopic labels and screen for N-15 checkbox

            If (NextResidue = "K" Or NextResidue = "R") And ckbN15.Checked = False Then
                ' When the residue after the prefix is K or R and the N-15 option is off, the
                ' labelled K/R option alone picks the nitrogen added for the c ion; otherwise the
                ' N-15 option picks it.
                If chbRandK.Checked = False Then
                    conMN = 14.0030740052
                Else
                    conMN = 15.0001088984
                End If
            Else
                ' Screen to see if checkbox N-15 is checked
                If ckbN15.Checked = False Then
                    conMN = 14.0030740052
                Else
                    conMN = 15.0001088984
                End If

            End If

            'c ion series
            dblCS1 = dblBMS + conMN + 3.0234750963 + conProtonMass
            ' The c ion is the b residue sum plus one N and three H (3 × 1.0078250321 =
            ' 3.0234750963), that is NH3. Example for "GA": 128.0585775114 + 14.0030740052 +
            ' 3.0234750963 + 1.007276452191 = 146.0924030651.
            dblCS2 = (dblBMS + conMN + 3.0234750963 + 2.014552904382) / 2
            dblCS3 = (dblBMS + conMN + 3.0234750963 + 3.021829356573) / 3

            ' Nitrogen is set again from the N-15 option so the choice made for the c ion does not
            ' carry into the z ion.
            If ckbN15.Checked = False Then
                conMN = 14.0030740052
            Else
                conMN = 15.0001088984
            End If

            ' For the z ion the test uses residue i, the first residue of the suffix, not the
            ' residue after the prefix.
            If (ScreenN15Seq = "K" Or ScreenN15Seq = "R") And ckbN15.Checked = False Then
                If chbRandK.Checked = False Then
                    conMN = 14.0030740052
                Else
                    conMN = 15.0001088984
                End If
            End If

            'z ion series
            dblZpS1 = dblYMS - conMN - conMH + conMO + conMH
            ' The − conMH and + conMH cancel, so z-CID is the suffix residue sum minus one N plus
            ' one O, and z-ETD adds one proton. Example for "AG": 128.0585775114 − 14.0030740052 +
            ' 15.9949146221 = 130.0504181283 for z-CID and 131.0576945805 for z-ETD.
            dblZS1 = dblYMS - conMN - conMH + conMO + conMH + conProtonMass

            ' Indices below 10 get one leading space so one- and two-digit numbers take the same
            ' width; indices of 100 or more get no further padding.
            If intLoop < 10 Then
                strBIndexSpace = " "
            Else
                strBIndexSpace = ""
            End If
            ' The y index is n − i + 1, so this test is the same as asking whether the y index is
            ' below 10.
            If Len(txtIonSeq) - intLoop < 9 Then
                strYIndexSpace = " "
            Else
                strYIndexSpace = ""
            End If

            ' The first row prints both indices but dashes in every mass column, since its suffix
            ' is the whole chain. Its blank b seq field is GetSpaces(n), n + 3 spaces, the same
            ' width the other rows get from the prefix plus GetSpaces(i, n).
            If intLoop = 1 Then
                'insert the b1 ion row
                IonTable = IonTable & strBIndexSpace & intLoop & vbTab & "  -----  " & vbTab & "  -----  " & vbTab & "  -----  " & vbTab & "  -----  " & vbTab &
                GetSpaces(Len(SanitizeSequence(txbSequence.Text))) & vbTab & strYIndexSpace & Len(txtIonSeq) & vbTab & "  -----  " & vbTab & "  -----  " & vbTab & "  -----  " & vbTab & "  -----  " & vbTab & "  -----  " & vbCrLf

            ElseIf intLoop = Len(txtIonSeq) Then   ' construct the last sequence position before ending the list
                ' On the last row the prefix is the whole chain, so the b and c columns are dashed
                ' while the one-residue suffix still gets y and z values.
                IonTable = IonTable & strBIndexSpace & intLoop & vbTab & "  -----  " & vbTab & "  -----  " & vbTab & "  -----  " & vbTab & "  -----  "

                ' A proline as residue i dashes both z columns on this row; the y values are still
                ' printed.
                If ScreenN15Seq <> "P" Then
                    IonTable = IonTable & vbTab & BaseIonSeq & GetSpaces(intLoop, Len(txtIonSeq)) & vbTab & strYIndexSpace & Len(txtIonSeq) - intLoop + 1 & vbTab & GetNumber(dblYicMS) &
                               vbTab & GetNumber(dblYS2) & vbTab & GetNumber(dblYS3) & vbTab & GetNumber(dblZpS1) & vbTab & GetNumber(dblZS1) & vbTab & YIonSeq & vbCrLf
                Else
                    ' screen for P at the N-terminal position of the y ion
                    IonTable = IonTable & vbTab & BaseIonSeq & GetSpaces(intLoop, Len(txtIonSeq)) & vbTab & strYIndexSpace & Len(txtIonSeq) - intLoop + 1 & vbTab & GetNumber(dblYicMS) &
                             vbTab & GetNumber(dblYS2) & vbTab & GetNumber(dblYS3) & vbTab & "  -----  " & vbTab & "  -----  " & vbTab & YIonSeq & vbCrLf
                End If

            Else
                ' construct the bulk of the series to be displayed

                If NextResidue <> "P" Then
                    ' When the next residue is P only the c column is dashed; the b values are
                    ' still printed.
                    IonTable = IonTable & strBIndexSpace & intLoop & vbTab & GetNumber(dblBicMS) & vbTab & GetNumber(dblBS2) & vbTab & GetNumber(dblBS3) & vbTab & GetNumber(dblCS1)
                Else
                    ' to handle N+1 residue = P
                    IonTable = IonTable & strBIndexSpace & intLoop & vbTab & GetNumber(dblBicMS) & vbTab & GetNumber(dblBS2) & vbTab & GetNumber(dblBS3) & vbTab & "  -----  "
                End If



                ' Same proline rule for the z columns as on the last row, applied to residue i.
                If ScreenN15Seq <> "P" Then
                    IonTable = IonTable & vbTab & BaseIonSeq & GetSpaces(intLoop, Len(txtIonSeq)) & vbTab & strYIndexSpace & Len(txtIonSeq) - intLoop + 1 & vbTab & GetNumber(dblYicMS) &
                               vbTab & GetNumber(dblYS2) & vbTab & GetNumber(dblYS3) & vbTab & GetNumber(dblZpS1) & vbTab & GetNumber(dblZS1) & vbTab & YIonSeq & vbCrLf
                Else
                    IonTable = IonTable & vbTab & BaseIonSeq & GetSpaces(intLoop, Len(txtIonSeq)) & vbTab & strYIndexSpace & Len(txtIonSeq) - intLoop + 1 & vbTab & GetNumber(dblYicMS) &
                               vbTab & GetNumber(dblYS2) & vbTab & GetNumber(dblYS3) & vbTab & "  -----  " & vbTab & "  -----  " & vbTab & YIonSeq & vbCrLf
                End If

            End If


        Next intLoop

        ' Every row, the header included, ends with a line break.
        Return IonTable

    End Function
    ''' <summary>
    ''' Blanks every result box; the sequence and option handlers call it so no result stays beside
    ''' inputs it no longer matches.
    ''' </summary>
    Private Sub ClearOutputText()
        txbMass.Text = ""
        txbmz1.Text = ""
        txbmz2.Text = ""
        txbmz3.Text = ""
        txbIons.Text = ""
    End Sub

    ''' <summary>
    ''' Returns intSeqLength + 3 spaces, used on the first row where no prefix is printed; for a
    ''' 7-residue sequence that is 10 spaces.
    ''' </summary>
    Private Function GetSpaces(ByVal intSeqLength As Integer) As String
        Dim i As Integer = 0
        Dim strSpaceCount As String = ""
        For i = 1 To intSeqLength + 3
            strSpaceCount = strSpaceCount & " "
        Next i
        Return strSpaceCount
    End Function

    ''' <summary>
    ''' Returns intSeqLength − intCount + 3 spaces, so a printed text of intCount characters plus
    ''' this padding spans n + 3 characters whenever intCount is at most n + 3. Example for n = 7:
    ''' the prefix "PEP" gets 7 spaces and the header's five-letter "b seq" gets 5; when the count
    ''' is negative the loop does not run and an empty string is returned.
    ''' </summary>
    Private Function GetSpaces(ByVal intCount As Integer, ByVal intSeqLength As Integer) As String
        Dim i As Integer = 0
        Dim strSpaceCount As String = ""
        For i = 1 To intSeqLength - intCount + 3
            strSpaceCount = strSpaceCount & " "
        Next i
        Return strSpaceCount
    End Function

    ''' <summary>
    ''' Turns a mass into a display string with four decimals. Two leading spaces below 100 and one
    ''' below 1000 give masses from 10 up to 9999.9999 the same width. Example: 75.0320284099 gives
    ''' "  75.0320" and 129.0658539636 gives " 129.0659".
    ''' </summary>
    Private Function GetNumber(ByVal dblMass As Double) As String
        Dim i As Integer = 0
        Dim StrNum As String = ""
        Dim StrChar As String = ""
        Dim strTestNum As String = ""
        Dim strExtraSpace As String = ""
        GetNumber = ""
        'Control length of field for mass box by adding a leading space
        If dblMass < 100 Then
            strExtraSpace = "  "
        ElseIf dblMass < 1000 Then
            strExtraSpace = " "
        Else
            strExtraSpace = ""
        End If
        ' FormatNumber rounds to 4 decimals and may insert group separators. The loop below keeps
        ' only digits and the locale's decimal separator, so "1,234.5678" becomes "1234.5678" and
        ' "1.234,5678" becomes "1234,5678". A minus sign is dropped too.
        strTestNum = FormatNumber(dblMass, 4)
        StrNum = strExtraSpace
        For i = 1 To Len(strTestNum)
            ' Left and then Right pick the i-th character of the formatted text, one at a time.
            StrChar = Strings.Right(Strings.Left(strTestNum, i), 1)
            If IsNumeric(StrChar) Or StrChar = Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator Then StrNum = StrNum & StrChar
        Next i
        GetNumber = StrNum
    End Function

    ''' <summary>
    ''' Shows a fixed credits box; it reads nothing from the form.
    ''' </summary>
    Private Sub AuthorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AuthorToolStripMenuItem.Click
        MessageBox.Show("Written by Jane Q. Sample, Ph.D." & vbCr _
    & "Example Metrology Center" & vbCr _
    & "Materials Laboratory" & vbCr _
    & "Chemistry Division" & vbCr _
    & "Metrology Group" & vbCr _
    & "123 Example Road" & vbCr _
    & "Sampleville, ST 00000" & vbCr _
    & "December 2009")
    End Sub

    ''' <summary>
    ''' Shows fixed usage text in a message box; nothing in it is computed.
    ''' </summary>
    Private Sub InstructionsForUseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InstructionsForUseToolStripMenuItem.Click
        MessageBox.Show("Paste or type protein/peptide sequence into Sequence box.  Numbers and control characters are ignored." & vbCr & vbCr & _
"Press -Find Mass- and the mass in Daltons will be calculated and displayed in the -Mass- box." & vbCr & _
"m/z ions corresponding to 1+, 2+ and 3+ charge states are also displayed." & vbCr & vbCr & _
 "y, b, c and z product ions are displayed only for the monoisotopic choice.  Also shown are the 2+ and 3+ m/z for the y and b ions." & vbCr & vbCr & _
"Two forms of the z product ions are displayed.  z-CID is the structure from Johnson,et al (Anal Chem, 1987, 59(21), pp. 2621-2625) " & vbCr & _
"which is relevant to higher energy fragmentation associated with CID." & vbCr & _
"z-ETD is the fragmentation associated with ETD or ECD as shown in Syka, et al- (PNAS, 2004, 26, pp. 9528-9533)." & vbCr & vbCr & _
"Options for specific modifications can be chosen which will then be incorporated into the calculated mass." & vbCr & vbCr & _
"Sequence Masses are calculated based on the accumulated occurrences of all the elements within each residue contained in the input sequence" & vbCr & _
"according to the residue formula displayed in the Residue Formula menu option.  The sequence mass is the sum of the product of the accumulated totals by the" & vbCr & _
"elemental masses obtained from http://www.physics.pelsalio.gov/PhysRefData/Compositions/index.html with the addition of water." & vbCr & vbCr & _
"The Residue Codes menu option lists the valid single letter codes for the residues including some modified residues." & vbCr & vbCr & _
"A user defined mass can be added as residue code B in which a user specified mass is added to a specified base residue which may also be left blank." & vbCr & vbCr & _
"Phosphorylated modifications of serine, threonine and tyrosine are assigned to residue codes J, !, and %, respectively." & vbCr & vbCr & _
"Version 1.1 incorporates option for diethyl modification and citation information ", "Instructions for PELSALIO Mass Calculator")
    End Sub


    ''' <summary>
    ''' Checking this box unchecks chbRandK, so the two label options cannot both stay checked and
    ''' the new choice is kept.
    ''' </summary>
    Private Sub ckbN15_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbN15.CheckedChanged
        ' Unchecking chbRandK here raises its own handler, which finds its box unchecked, leaves
        ' ckbN15 alone and clears the outputs again, so the two handlers do not loop.
        If ckbN15.Checked Then chbRandK.Checked = False
        Call ClearOutputText()
        btnFindMass.Focus()

    End Sub

    ''' <summary>
    ''' The cysteine option changes the $ rewrite in btnFindMass_Click, so results made under the
    ''' old setting are cleared.
    ''' </summary>
    Private Sub ckbAlkCysteine_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckbAlkCysteine.CheckedChanged
        Call ClearOutputText()
        btnFindMass.Focus()
    End Sub

    ''' <summary>
    ''' The leading-Q option changes the ^ rewrite, so results made under the old setting are
    ''' cleared.
    ''' </summary>
    Private Sub chkPyroGlutamate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPyroGlutamate.CheckedChanged
        Call ClearOutputText()
        btnFindMass.Focus()
    End Sub

    ''' <summary>
    ''' The mass and residue boxes are enabled only while the option is on. Emptying txbAddMass when
    ''' the option goes off raises txbAddMass_TextChanged, which clears the outputs once more, and
    ''' leaves the box empty so a mass must be entered again the next time the option is turned on.
    ''' </summary>
    Private Sub chbUserDefinedMass_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbUserDefinedMass.CheckedChanged

        If chbUserDefinedMass.Checked = True Then
            txbAddMass.Enabled = True
            txbUserResidue.Enabled = True
            Call ClearOutputText()
            txbUserResidue.Text = ""
        Else
            txbAddMass.Text = ""
            txbAddMass.Enabled = False
            Call ClearOutputText()
            txbUserResidue.Enabled = False
            txbUserResidue.Text = ""
        End If
        btnFindMass.Focus()
    End Sub

    Private Sub txbAddMass_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txbAddMass.TextChanged
        Call ClearOutputText()
        'This subroutine and txbUserResidue_textchanged only serve to 
        'clear fields when contents of the box are changed(text changed)
        'Check for numeric entry occurs in btnFindMass_Click
    End Sub

    Private Sub txbUserResidue_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txbUserResidue.TextChanged
        Call ClearOutputText()
        'This subroutine and txbAddMass_textchanged only serve to 
        'clear fields when contents of the box are changed(text changed)
    End Sub

    ''' <summary>
    ''' This mirrors the ckbN15 handler: checking this box unchecks ckbN15.
    ''' </summary>
    Private Sub chbRandK_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbRandK.CheckedChanged
        ' The nested event raised in ckbN15_CheckedChanged stops the same way, because ckbN15 is
        ' then unchecked.
        If chbRandK.Checked Then ckbN15.Checked = False
        Call ClearOutputText()
        btnFindMass.Focus()
    End Sub

    ''' <summary>
    ''' Editing the sequence clears old results and refreshes the status-bar time, as
    ''' btnFindMass_Click also does after a calculation.
    ''' </summary>
    Private Sub txbSequence_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txbSequence.TextChanged
        Call ClearOutputText()
        ToolStripStatusLabel2.Text = Now
    End Sub

    ''' <summary>
    ''' GetMass and the ion table both depend on the mass mode, so results from the other mode are
    ''' cleared.
    ''' </summary>
    Private Sub RdbMonoisotopicMass_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdbMonoisotopicMass.CheckedChanged
        Call ClearOutputText()
        btnFindMass.Focus()
    End Sub

    ''' <summary>
    ''' Same clearing for the average side of the mass mode choice.
    ''' </summary>
    Private Sub RdbAverageMass_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdbAverageMass.CheckedChanged
        Call ClearOutputText()
        btnFindMass.Focus()
    End Sub

    ''' <summary>
    ''' Acetylation is read inside GetMass for the whole chain and every b ion, so old results are
    ''' cleared.
    ''' </summary>
    Private Sub Chb_Acetylation_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chb_Acetylation.CheckedChanged
        Call ClearOutputText()
        btnFindMass.Focus()
    End Sub

    ''' <summary>
    ''' The isotope choice changes the diethyl mass added in btnFindMass_Click and GetIons, so old
    ''' results are cleared.
    ''' </summary>
    Private Sub rdbC12diethyl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdbC12diethyl.CheckedChanged
        Call ClearOutputText()
        btnFindMass.Focus()
    End Sub

    ''' <summary>
    ''' The isotope buttons can be used only while the diethyl option is on; when it is off,
    ''' btnFindMass_Click and GetIons do not read them.
    ''' </summary>
    Private Sub chkbxNtermEthyl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbxNtermEthyl.CheckedChanged
        If chkbxNtermEthyl.Checked = True Then
            rdbC12diethyl.Enabled = True
            rdbC13diethyl.Enabled = True
        Else
            rdbC12diethyl.Enabled = False
            rdbC13diethyl.Enabled = False
        End If
        Call ClearOutputText()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click

    End Sub

End Class
