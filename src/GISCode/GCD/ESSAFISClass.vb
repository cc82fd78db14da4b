Imports System.Globalization
Imports System.IO

Namespace GISCode.GCD
''' <summary>
''' A Mamdani fuzzy inference system read from a MATLAB Fuzzy Logic Toolbox .fis text file
''' ([System], [InputN], [Output1], [Rules]), used to compute DEM error from associated
''' surfaces (slope, point density...). One crisp output, defuzzified by centroid.
''' </summary>
''' <remarks>
''' Membership functions: trimf [a b c], trapmf [a b c d], gaussmf [sigma c].
''' Methods: AndMethod min/prod, OrMethod max/probor, ImpMethod min/prod, AggMethod max,
''' DefuzzMethod centroid. The output membership functions are sampled once, in parseFile, on a
''' grid of m_nGridPoints points over the output range; Calculate integrates the aggregated output
''' over that grid (trapezoidal rule).
''' </remarks>
Public Class ESSAFISClass

    ''' <summary>Number of points of the grid over the output range used for the centroid.</summary>
    Private Const m_nGridPoints As Integer = 1001

    Private Enum MFTypes
        Triangular
        Trapezoidal
        Gaussian
    End Enum

    ''' <summary>One membership function: its type and parameters.</summary>
    Private NotInheritable Class MembershipFunction
        Public ReadOnly Name As String
        Public ReadOnly MFType As MFTypes
        Public ReadOnly A As Double
        Public ReadOnly B As Double
        Public ReadOnly C As Double
        Public ReadOnly D As Double

        Public Sub New(ByVal sName As String, ByVal eType As MFTypes, ByVal fParams As Double())
            Name = sName
            MFType = eType
            A = fParams(0)
            B = fParams(1)
            If fParams.Length > 2 Then C = fParams(2)
            If fParams.Length > 3 Then D = fParams(3)
        End Sub

        ''' <summary>Degree of membership of x, in [0, 1].</summary>
        Public Function Degree(ByVal x As Double) As Double
            Select Case MFType
                Case MFTypes.Triangular
                    ' [A B C]: A = B or B = C are shoulders (degree 1 at the peak).
                    If x < A OrElse x > C Then Return 0.0
                    If x = B Then Return 1.0
                    If x < B Then Return (x - A) / (B - A)
                    Return (C - x) / (C - B)

                Case MFTypes.Trapezoidal
                    ' [A B C D]: degree 1 on [B, C]; A = B or C = D are vertical shoulders.
                    If x < A OrElse x > D Then Return 0.0
                    If x < B Then Return (x - A) / (B - A)
                    If x > C Then Return (D - x) / (D - C)
                    Return 1.0

                Case Else
                    ' Gaussian [sigma c]
                    Dim z As Double = (x - B) / A
                    Return Math.Exp(-0.5 * z * z)
            End Select
        End Function
    End Class

    ''' <summary>One rule: the antecedents used, the connective, the weight and the output term.</summary>
    Private NotInheritable Class FISRule
        ''' <summary>Index (0-based) of each input used by the rule.</summary>
        Public Inputs As Integer()
        ''' <summary>The membership function of each used input.</summary>
        Public MFs As MembershipFunction()
        ''' <summary>True where the antecedent is negated (NOT: 1 - degree).</summary>
        Public Negated As Boolean()
        Public IsOr As Boolean
        Public Weight As Double
        ''' <summary>Index of the output term (see m_fTermGrid), or -1 if the rule has no output.</summary>
        Public Term As Integer
    End Class

    Private m_sFISFile As String
    Private m_lInputNames As List(Of String)
    Private m_fInputMin As Double()
    Private m_fInputMax As Double()
    Private m_Rules As FISRule()
    Private m_bAndIsProd As Boolean
    Private m_bOrIsProbor As Boolean
    Private m_bImpIsProd As Boolean

    ''' <summary>Output value of each grid point.</summary>
    Private m_fGridY As Double()
    ''' <summary>For each output term (an output MF, or its complement when a rule negates it), its degree at each grid point.</summary>
    Private m_fTermGrid As Double()()
    ''' <summary>First and last grid index where each term is above 0 (first > last if never).</summary>
    Private m_nTermFirst As Integer()
    Private m_nTermLast As Integer()

    ''' <summary>An empty system: call parseFile before Calculate.</summary>
    Public Sub New()
        m_lInputNames = New List(Of String)
    End Sub

    ''' <summary>Reads the system from a .fis file.</summary>
    Public Sub New(ByVal sFISFile As String)
        Me.New()
        parseFile(sFISFile)
    End Sub

    ''' <summary>The input variable names, in file order (the order of the values given to Calculate).</summary>
    Public ReadOnly Property inputs() As List(Of String)
        Get
            Return New List(Of String)(m_lInputNames)
        End Get
    End Property

#Region "Parsing"

    ''' <summary>
    ''' Reads a MATLAB .fis file. Throws an Exception (Data("FIS File") = the path) when the file is
    ''' missing or malformed; the system is left unchanged then.
    ''' </summary>
    Public Sub parseFile(ByVal sFISFile As String)

        If String.IsNullOrEmpty(sFISFile) OrElse Not File.Exists(sFISFile) Then
            Throw FISError(sFISFile, "The FIS file does not exist.")
        End If

        Dim sLines As String()
        Try
            sLines = File.ReadAllLines(sFISFile)
        Catch ex As Exception
            Dim ex2 As New Exception("The FIS file could not be read.", ex)
            ex2.Data("FIS File") = sFISFile
            Throw ex2
        End Try

        ' Split the file into sections: key/value pairs, and the lines of [Rules].
        Dim dSections As New Dictionary(Of String, Dictionary(Of String, String))(StringComparer.OrdinalIgnoreCase)
        Dim lRuleLines As New List(Of String)
        Dim dCurrent As Dictionary(Of String, String) = Nothing
        Dim bInRules As Boolean = False
        Dim bRulesFound As Boolean = False
        For nLine As Integer = 0 To sLines.Length - 1
            Dim sLine As String = sLines(nLine).Trim()
            If sLine.Length = 0 OrElse sLine.StartsWith("%") OrElse sLine.StartsWith("#") Then Continue For

            If sLine.StartsWith("[") AndAlso sLine.EndsWith("]") Then
                Dim sSection As String = sLine.Substring(1, sLine.Length - 2).Trim()
                If String.Compare(sSection, "Rules", True, CultureInfo.InvariantCulture) = 0 Then
                    If bRulesFound Then Throw FISError(sFISFile, "The section [Rules] appears twice.")
                    bRulesFound = True
                    bInRules = True
                    dCurrent = Nothing
                Else
                    If dSections.ContainsKey(sSection) Then Throw FISError(sFISFile, "The section [" & sSection & "] appears twice.")
                    dCurrent = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                    dSections.Add(sSection, dCurrent)
                    bInRules = False
                End If
                Continue For
            End If

            If bInRules Then
                lRuleLines.Add(sLine)
            ElseIf dCurrent Is Nothing Then
                Throw FISError(sFISFile, "Line " & (nLine + 1) & " lies outside any section: " & sLine)
            Else
                Dim nEquals As Integer = sLine.IndexOf("="c)
                If nEquals < 1 Then Throw FISError(sFISFile, "Line " & (nLine + 1) & " is not Key=Value: " & sLine)
                Dim sKey As String = sLine.Substring(0, nEquals).Trim()
                If dCurrent.ContainsKey(sKey) Then Throw FISError(sFISFile, "The key " & sKey & " appears twice in a section.")
                dCurrent.Add(sKey, sLine.Substring(nEquals + 1).Trim())
            End If
        Next

        ' [System]
        If Not dSections.ContainsKey("System") Then Throw FISError(sFISFile, "The section [System] is missing.")
        Dim dSystem As Dictionary(Of String, String) = dSections("System")

        Dim sType As String = GetString(sFISFile, dSystem, "System", "Type")
        If String.Compare(sType, "mamdani", True, CultureInfo.InvariantCulture) <> 0 Then
            Throw FISError(sFISFile, "Only Mamdani systems are supported (Type='" & sType & "').")
        End If
        Dim nInputs As Integer = GetInteger(sFISFile, dSystem, "System", "NumInputs")
        Dim nOutputs As Integer = GetInteger(sFISFile, dSystem, "System", "NumOutputs")
        Dim nRules As Integer = GetInteger(sFISFile, dSystem, "System", "NumRules")
        If nInputs < 1 Then Throw FISError(sFISFile, "NumInputs must be at least 1.")
        If nOutputs <> 1 Then Throw FISError(sFISFile, "Exactly one output is supported (NumOutputs=" & nOutputs & ").")
        If nRules < 1 Then Throw FISError(sFISFile, "NumRules must be at least 1.")

        Dim bAndIsProd As Boolean = GetChoice(sFISFile, dSystem, "AndMethod", "min", "prod")
        Dim bOrIsProbor As Boolean = GetChoice(sFISFile, dSystem, "OrMethod", "max", "probor")
        Dim bImpIsProd As Boolean = GetChoice(sFISFile, dSystem, "ImpMethod", "min", "prod")
        GetChoice(sFISFile, dSystem, "AggMethod", "max", Nothing)
        GetChoice(sFISFile, dSystem, "DefuzzMethod", "centroid", Nothing)

        ' No sections other than [System], [Input1..N], [Output1] (and [Rules]).
        For Each sSection As String In dSections.Keys
            If String.Compare(sSection, "System", True, CultureInfo.InvariantCulture) = 0 Then Continue For
            If String.Compare(sSection, "Output1", True, CultureInfo.InvariantCulture) = 0 Then Continue For
            Dim nIndex As Integer
            If sSection.StartsWith("Input", StringComparison.OrdinalIgnoreCase) AndAlso
                Integer.TryParse(sSection.Substring(5), NumberStyles.None, CultureInfo.InvariantCulture, nIndex) AndAlso
                nIndex >= 1 AndAlso nIndex <= nInputs Then Continue For
            Throw FISError(sFISFile, "The section [" & sSection & "] does not match NumInputs=" & nInputs & " and NumOutputs=" & nOutputs & ".")
        Next

        ' [Input1..N]
        Dim lNames As New List(Of String)
        Dim fMin(nInputs - 1) As Double
        Dim fMax(nInputs - 1) As Double
        Dim inputMFs(nInputs - 1)() As MembershipFunction
        For i As Integer = 0 To nInputs - 1
            Dim sSection As String = "Input" & (i + 1).ToString(CultureInfo.InvariantCulture)
            If Not dSections.ContainsKey(sSection) Then Throw FISError(sFISFile, "The section [" & sSection & "] is missing (NumInputs=" & nInputs & ").")
            Dim sName As String = Nothing
            inputMFs(i) = ParseVariable(sFISFile, dSections(sSection), sSection, sName, fMin(i), fMax(i))
            If lNames.Contains(sName) Then Throw FISError(sFISFile, "Two inputs are named '" & sName & "'.")
            lNames.Add(sName)
        Next

        ' [Output1]
        If Not dSections.ContainsKey("Output1") Then Throw FISError(sFISFile, "The section [Output1] is missing.")
        Dim sOutputName As String = Nothing
        Dim fOutMin, fOutMax As Double
        Dim outputMFs As MembershipFunction() = ParseVariable(sFISFile, dSections("Output1"), "Output1", sOutputName, fOutMin, fOutMax)

        ' [Rules]
        If Not bRulesFound Then Throw FISError(sFISFile, "The section [Rules] is missing.")
        If lRuleLines.Count <> nRules Then
            Throw FISError(sFISFile, "NumRules=" & nRules & " but [Rules] holds " & lRuleLines.Count & " rules.")
        End If
        ' Output terms: each output MF (index k) or its complement (index -k) that a rule uses.
        Dim lTermKeys As New List(Of Integer)
        Dim rules(nRules - 1) As FISRule
        For r As Integer = 0 To nRules - 1
            rules(r) = ParseRule(sFISFile, lRuleLines(r), r + 1, inputMFs, outputMFs.Length, lTermKeys)
        Next

        ' Sample the output terms on the grid.
        Dim fGridY(m_nGridPoints - 1) As Double
        Dim fStep As Double = (fOutMax - fOutMin) / (m_nGridPoints - 1)
        For k As Integer = 0 To m_nGridPoints - 1
            fGridY(k) = fOutMin + k * fStep
        Next
        fGridY(m_nGridPoints - 1) = fOutMax
        Dim nTerms As Integer = lTermKeys.Count
        Dim fTermGrid(nTerms - 1)() As Double
        Dim nFirst(nTerms - 1) As Integer
        Dim nLast(nTerms - 1) As Integer
        For t As Integer = 0 To nTerms - 1
            Dim mf As MembershipFunction = outputMFs(Math.Abs(lTermKeys(t)) - 1)
            Dim bComplement As Boolean = lTermKeys(t) < 0
            Dim fValues(m_nGridPoints - 1) As Double
            nFirst(t) = m_nGridPoints
            nLast(t) = -1
            For k As Integer = 0 To m_nGridPoints - 1
                Dim fDegree As Double = mf.Degree(fGridY(k))
                If bComplement Then fDegree = 1.0 - fDegree
                fValues(k) = fDegree
                If fDegree > 0.0 Then
                    If k < nFirst(t) Then nFirst(t) = k
                    nLast(t) = k
                End If
            Next
            fTermGrid(t) = fValues
        Next

        ' All parsed: commit.
        m_sFISFile = sFISFile
        m_lInputNames = lNames
        m_fInputMin = fMin
        m_fInputMax = fMax
        m_Rules = rules
        m_bAndIsProd = bAndIsProd
        m_bOrIsProbor = bOrIsProbor
        m_bImpIsProd = bImpIsProd
        m_fGridY = fGridY
        m_fTermGrid = fTermGrid
        m_nTermFirst = nFirst
        m_nTermLast = nLast
    End Sub

    ''' <summary>Parses an [InputN] or [Output1] section: Name, Range, NumMFs and MF1..MFn.</summary>
    Private Function ParseVariable(ByVal sFISFile As String, ByVal dKeys As Dictionary(Of String, String), ByVal sSection As String,
                                   ByRef sName As String, ByRef fMin As Double, ByRef fMax As Double) As MembershipFunction()
        sName = GetString(sFISFile, dKeys, sSection, "Name")
        If sName.Length = 0 Then Throw FISError(sFISFile, "[" & sSection & "] has an empty Name.")

        Dim fRange As Double() = ParseVector(sFISFile, GetValue(sFISFile, dKeys, sSection, "Range"), sSection & " Range")
        If fRange.Length <> 2 Then Throw FISError(sFISFile, "[" & sSection & "] Range must hold two numbers.")
        fMin = fRange(0)
        fMax = fRange(1)
        If Not fMin < fMax Then Throw FISError(sFISFile, "[" & sSection & "] Range must be increasing.")

        Dim nMFs As Integer = GetInteger(sFISFile, dKeys, sSection, "NumMFs")
        If nMFs < 1 Then Throw FISError(sFISFile, "[" & sSection & "] NumMFs must be at least 1.")
        ' Every MFk key must lie within 1..NumMFs.
        For Each sKey As String In dKeys.Keys
            Dim nIndex As Integer
            If sKey.StartsWith("MF", StringComparison.OrdinalIgnoreCase) AndAlso
                Integer.TryParse(sKey.Substring(2), NumberStyles.None, CultureInfo.InvariantCulture, nIndex) Then
                If nIndex < 1 OrElse nIndex > nMFs Then
                    Throw FISError(sFISFile, "[" & sSection & "] has " & sKey & " but NumMFs=" & nMFs & ".")
                End If
            End If
        Next

        Dim mfs(nMFs - 1) As MembershipFunction
        For m As Integer = 0 To nMFs - 1
            Dim sKey As String = "MF" & (m + 1).ToString(CultureInfo.InvariantCulture)
            If Not dKeys.ContainsKey(sKey) Then Throw FISError(sFISFile, "[" & sSection & "] NumMFs=" & nMFs & " but " & sKey & " is missing.")
            mfs(m) = ParseMF(sFISFile, dKeys(sKey), sSection & " " & sKey)
        Next
        Return mfs
    End Function

    ''' <summary>Parses an MF value: 'Name':'type',[p1 p2 ...].</summary>
    Private Function ParseMF(ByVal sFISFile As String, ByVal sValue As String, ByVal sWhere As String) As MembershipFunction
        Dim nPos As Integer = 0
        Dim sName As String = ReadQuoted(sFISFile, sValue, nPos, sWhere)
        ExpectChar(sFISFile, sValue, nPos, ":"c, sWhere)
        Dim sType As String = ReadQuoted(sFISFile, sValue, nPos, sWhere)
        ExpectChar(sFISFile, sValue, nPos, ","c, sWhere)
        Dim fParams As Double() = ParseVector(sFISFile, sValue.Substring(nPos), sWhere)

        Dim eType As MFTypes
        Dim nParams As Integer
        Select Case sType.ToLowerInvariant()
            Case "trimf"
                eType = MFTypes.Triangular
                nParams = 3
            Case "trapmf"
                eType = MFTypes.Trapezoidal
                nParams = 4
            Case "gaussmf"
                eType = MFTypes.Gaussian
                nParams = 2
            Case Else
                Throw FISError(sFISFile, sWhere & ": unknown membership function type '" & sType & "'.")
        End Select
        If fParams.Length <> nParams Then
            Throw FISError(sFISFile, sWhere & ": " & sType & " takes " & nParams & " parameters, not " & fParams.Length & ".")
        End If
        For p As Integer = 1 To nParams - 1
            If eType <> MFTypes.Gaussian AndAlso fParams(p) < fParams(p - 1) Then
                Throw FISError(sFISFile, sWhere & ": the parameters of " & sType & " must be in increasing order.")
            End If
        Next
        If eType = MFTypes.Gaussian AndAlso Not fParams(0) > 0.0 Then
            Throw FISError(sFISFile, sWhere & ": the sigma of gaussmf must be above 0.")
        End If
        Return New MembershipFunction(sName, eType, fParams)
    End Function

    ''' <summary>
    ''' Parses a rule line "i1 i2 ..., o (w) : c" (1-based MF indexes, 0 = input not used, negative =
    ''' NOT; w the weight; c 1 = AND, 2 = OR). Adds its output term to lTermKeys if new.
    ''' </summary>
    Private Function ParseRule(ByVal sFISFile As String, ByVal sLine As String, ByVal nRule As Integer,
                               ByVal inputMFs As MembershipFunction()(), ByVal nOutputMFs As Integer,
                               ByVal lTermKeys As List(Of Integer)) As FISRule
        Dim sWhere As String = "Rule " & nRule & " (" & sLine & ")"
        Dim nComma As Integer = sLine.IndexOf(","c)
        Dim nOpen As Integer = sLine.IndexOf("("c)
        Dim nClose As Integer = sLine.IndexOf(")"c)
        Dim nColon As Integer = sLine.IndexOf(":"c)
        If nComma < 0 OrElse nOpen < nComma OrElse nClose < nOpen OrElse nColon < nClose Then
            Throw FISError(sFISFile, sWhere & ": a rule must read 'inputs, output (weight) : connective'.")
        End If

        Dim fAntecedents As Double() = ParseNumbers(sFISFile, sLine.Substring(0, nComma), sWhere)
        Dim fConsequents As Double() = ParseNumbers(sFISFile, sLine.Substring(nComma + 1, nOpen - nComma - 1), sWhere)
        Dim fWeight As Double() = ParseNumbers(sFISFile, sLine.Substring(nOpen + 1, nClose - nOpen - 1), sWhere)
        Dim fConnective As Double() = ParseNumbers(sFISFile, sLine.Substring(nColon + 1), sWhere)
        If sLine.Substring(nClose + 1, nColon - nClose - 1).Trim().Length > 0 Then
            Throw FISError(sFISFile, sWhere & ": unexpected text between the weight and the connective.")
        End If

        Dim nInputs As Integer = inputMFs.Length
        If fAntecedents.Length <> nInputs Then
            Throw FISError(sFISFile, sWhere & ": the rule names " & fAntecedents.Length & " inputs but the system has " & nInputs & ".")
        End If
        If fConsequents.Length <> 1 Then
            Throw FISError(sFISFile, sWhere & ": the rule names " & fConsequents.Length & " outputs but the system has 1.")
        End If
        If fWeight.Length <> 1 OrElse fWeight(0) < 0.0 OrElse fWeight(0) > 1.0 Then
            Throw FISError(sFISFile, sWhere & ": the weight must be one number in [0, 1].")
        End If
        If fConnective.Length <> 1 OrElse (fConnective(0) <> 1.0 AndAlso fConnective(0) <> 2.0) Then
            Throw FISError(sFISFile, sWhere & ": the connective must be 1 (AND) or 2 (OR).")
        End If

        Dim lInputs As New List(Of Integer)
        Dim lMFs As New List(Of MembershipFunction)
        Dim lNegated As New List(Of Boolean)
        For i As Integer = 0 To nInputs - 1
            Dim nMF As Integer = ToIndex(sFISFile, fAntecedents(i), sWhere)
            If nMF = 0 Then Continue For
            If Math.Abs(nMF) > inputMFs(i).Length Then
                Throw FISError(sFISFile, sWhere & ": input " & (i + 1) & " has no membership function " & Math.Abs(nMF) & ".")
            End If
            lInputs.Add(i)
            lMFs.Add(inputMFs(i)(Math.Abs(nMF) - 1))
            lNegated.Add(nMF < 0)
        Next
        If lInputs.Count = 0 Then Throw FISError(sFISFile, sWhere & ": the rule uses no input.")

        Dim nOut As Integer = ToIndex(sFISFile, fConsequents(0), sWhere)
        If Math.Abs(nOut) > nOutputMFs Then
            Throw FISError(sFISFile, sWhere & ": the output has no membership function " & Math.Abs(nOut) & ".")
        End If
        Dim nTerm As Integer = -1
        If nOut <> 0 Then
            nTerm = lTermKeys.IndexOf(nOut)
            If nTerm < 0 Then
                lTermKeys.Add(nOut)
                nTerm = lTermKeys.Count - 1
            End If
        End If

        Dim rule As New FISRule
        rule.Inputs = lInputs.ToArray()
        rule.MFs = lMFs.ToArray()
        rule.Negated = lNegated.ToArray()
        rule.IsOr = (fConnective(0) = 2.0)
        rule.Weight = fWeight(0)
        rule.Term = nTerm
        Return rule
    End Function

    ''' <summary>An MF index written in a rule: a whole number.</summary>
    Private Function ToIndex(ByVal sFISFile As String, ByVal fValue As Double, ByVal sWhere As String) As Integer
        If fValue <> Math.Round(fValue) OrElse Math.Abs(fValue) > 1000000.0 Then
            Throw FISError(sFISFile, sWhere & ": " & fValue.ToString(CultureInfo.InvariantCulture) & " is not a membership function index.")
        End If
        Return CInt(fValue)
    End Function

    ''' <summary>The value of a required key.</summary>
    Private Function GetValue(ByVal sFISFile As String, ByVal dKeys As Dictionary(Of String, String), ByVal sSection As String, ByVal sKey As String) As String
        If Not dKeys.ContainsKey(sKey) Then Throw FISError(sFISFile, "[" & sSection & "] lacks the key " & sKey & ".")
        Return dKeys(sKey)
    End Function

    ''' <summary>The value of a required key, without its single quotes.</summary>
    Private Function GetString(ByVal sFISFile As String, ByVal dKeys As Dictionary(Of String, String), ByVal sSection As String, ByVal sKey As String) As String
        Dim sValue As String = GetValue(sFISFile, dKeys, sSection, sKey)
        If sValue.Length >= 2 AndAlso sValue.StartsWith("'") AndAlso sValue.EndsWith("'") Then
            sValue = sValue.Substring(1, sValue.Length - 2)
        End If
        Return sValue.Trim()
    End Function

    ''' <summary>A required whole number key.</summary>
    Private Function GetInteger(ByVal sFISFile As String, ByVal dKeys As Dictionary(Of String, String), ByVal sSection As String, ByVal sKey As String) As Integer
        Dim sValue As String = GetValue(sFISFile, dKeys, sSection, sKey)
        Dim nValue As Integer
        If Not Integer.TryParse(sValue, NumberStyles.Integer, CultureInfo.InvariantCulture, nValue) Then
            Throw FISError(sFISFile, "[" & sSection & "] " & sKey & "=" & sValue & " is not a whole number.")
        End If
        Return nValue
    End Function

    ''' <summary>
    ''' A required [System] method key that must be one of two names: returns False for the first,
    ''' True for the second (Nothing when there is no second choice).
    ''' </summary>
    Private Function GetChoice(ByVal sFISFile As String, ByVal dSystem As Dictionary(Of String, String), ByVal sKey As String,
                               ByVal sFirst As String, ByVal sSecond As String) As Boolean
        Dim sValue As String = GetString(sFISFile, dSystem, "System", sKey)
        If String.Compare(sValue, sFirst, True, CultureInfo.InvariantCulture) = 0 Then Return False
        If sSecond IsNot Nothing AndAlso String.Compare(sValue, sSecond, True, CultureInfo.InvariantCulture) = 0 Then Return True
        Throw FISError(sFISFile, sKey & "='" & sValue & "' is not supported (" & sFirst & If(sSecond Is Nothing, "", " or " & sSecond) & ").")
    End Function

    ''' <summary>Parses a bracketed vector "[n1 n2 ...]".</summary>
    Private Function ParseVector(ByVal sFISFile As String, ByVal sValue As String, ByVal sWhere As String) As Double()
        Dim s As String = sValue.Trim()
        If s.Length < 2 OrElse Not s.StartsWith("[") OrElse Not s.EndsWith("]") Then
            Throw FISError(sFISFile, sWhere & ": expected numbers in square brackets, found '" & sValue & "'.")
        End If
        Return ParseNumbers(sFISFile, s.Substring(1, s.Length - 2), sWhere)
    End Function

    ''' <summary>Parses numbers separated by spaces (or commas), in the invariant culture.</summary>
    Private Function ParseNumbers(ByVal sFISFile As String, ByVal sValue As String, ByVal sWhere As String) As Double()
        Dim sParts As String() = sValue.Split(New Char() {" "c, ControlChars.Tab, ","c}, StringSplitOptions.RemoveEmptyEntries)
        Dim fValues(sParts.Length - 1) As Double
        For i As Integer = 0 To sParts.Length - 1
            If Not Double.TryParse(sParts(i), NumberStyles.Float, CultureInfo.InvariantCulture, fValues(i)) OrElse
                Double.IsNaN(fValues(i)) OrElse Double.IsInfinity(fValues(i)) Then
                Throw FISError(sFISFile, sWhere & ": '" & sParts(i) & "' is not a number.")
            End If
        Next
        Return fValues
    End Function

    ''' <summary>Reads a single-quoted string starting at nPos (after blanks); moves nPos past it.</summary>
    Private Function ReadQuoted(ByVal sFISFile As String, ByVal sValue As String, ByRef nPos As Integer, ByVal sWhere As String) As String
        SkipBlanks(sValue, nPos)
        If nPos >= sValue.Length OrElse sValue(nPos) <> "'"c Then
            Throw FISError(sFISFile, sWhere & ": expected a quoted name in '" & sValue & "'.")
        End If
        Dim nEnd As Integer = sValue.IndexOf("'"c, nPos + 1)
        If nEnd < 0 Then Throw FISError(sFISFile, sWhere & ": unclosed quote in '" & sValue & "'.")
        Dim sResult As String = sValue.Substring(nPos + 1, nEnd - nPos - 1)
        nPos = nEnd + 1
        Return sResult
    End Function

    ''' <summary>Expects the character c at nPos (after blanks); moves nPos past it.</summary>
    Private Sub ExpectChar(ByVal sFISFile As String, ByVal sValue As String, ByRef nPos As Integer, ByVal c As Char, ByVal sWhere As String)
        SkipBlanks(sValue, nPos)
        If nPos >= sValue.Length OrElse sValue(nPos) <> c Then
            Throw FISError(sFISFile, sWhere & ": expected '" & c & "' in '" & sValue & "'.")
        End If
        nPos += 1
    End Sub

    Private Shared Sub SkipBlanks(ByVal sValue As String, ByRef nPos As Integer)
        While nPos < sValue.Length AndAlso Char.IsWhiteSpace(sValue(nPos))
            nPos += 1
        End While
    End Sub

    ''' <summary>An exception about the FIS file, carrying its path in Data("FIS File").</summary>
    Private Shared Function FISError(ByVal sFISFile As String, ByVal sMessage As String) As Exception
        Dim ex As New Exception("Invalid FIS file: " & sMessage)
        ex.Data("FIS File") = sFISFile
        Return ex
    End Function

#End Region

#Region "Evaluation"

    ''' <summary>
    ''' Evaluates the system for one set of input values (in the order of inputs) and returns the
    ''' crisp output, or Double.NaN when an input is outside its range (or NaN) or no rule fires.
    ''' </summary>
    Public Function Calculate(ByVal values As Double()) As Double
        If m_Rules Is Nothing Then Throw New InvalidOperationException("No FIS file has been parsed.")
        If values Is Nothing Then Throw New ArgumentNullException("values")
        If values.Length <> m_fInputMin.Length Then
            Throw New ArgumentException("The FIS takes " & m_fInputMin.Length & " inputs, not " & values.Length & ".", "values")
        End If

        For i As Integer = 0 To values.Length - 1
            ' Written so that NaN fails too.
            If Not (values(i) >= m_fInputMin(i) AndAlso values(i) <= m_fInputMax(i)) Then Return Double.NaN
        Next

        ' Firing strength of each rule; the clip level of each output term is the largest strength
        ' of the rules that point to it (max aggregation of min/prod implications of the same term).
        Dim nTerms As Integer = m_fTermGrid.Length
        Dim fLevels(nTerms - 1) As Double
        Dim bFired As Boolean = False
        For r As Integer = 0 To m_Rules.Length - 1
            Dim rule As FISRule = m_Rules(r)
            Dim fStrength As Double
            If rule.IsOr Then fStrength = 0.0 Else fStrength = 1.0
            For j As Integer = 0 To rule.Inputs.Length - 1
                Dim fDegree As Double = rule.MFs(j).Degree(values(rule.Inputs(j)))
                If rule.Negated(j) Then fDegree = 1.0 - fDegree
                If rule.IsOr Then
                    If m_bOrIsProbor Then
                        fStrength = fStrength + fDegree - fStrength * fDegree
                    ElseIf fDegree > fStrength Then
                        fStrength = fDegree
                    End If
                Else
                    If m_bAndIsProd Then
                        fStrength *= fDegree
                    ElseIf fDegree < fStrength Then
                        fStrength = fDegree
                    End If
                End If
            Next
            fStrength *= rule.Weight
            If fStrength > 0.0 Then
                bFired = True
                If rule.Term >= 0 AndAlso fStrength > fLevels(rule.Term) Then fLevels(rule.Term) = fStrength
            End If
        Next
        If Not bFired Then Return Double.NaN

        ' The active terms and the grid span where any of them is above 0.
        Dim nActive(nTerms - 1) As Integer
        Dim nActiveCount As Integer = 0
        Dim kFirst As Integer = m_nGridPoints
        Dim kLast As Integer = -1
        For t As Integer = 0 To nTerms - 1
            If fLevels(t) > 0.0 AndAlso m_nTermFirst(t) <= m_nTermLast(t) Then
                nActive(nActiveCount) = t
                nActiveCount += 1
                If m_nTermFirst(t) < kFirst Then kFirst = m_nTermFirst(t)
                If m_nTermLast(t) > kLast Then kLast = m_nTermLast(t)
            End If
        Next
        If nActiveCount = 0 Then Return Double.NaN

        ' Centroid of the aggregated output (trapezoidal rule over the grid).
        Dim fGridY As Double() = m_fGridY
        Dim fTermGrid As Double()() = m_fTermGrid
        Dim bImpIsProd As Boolean = m_bImpIsProd
        Dim fArea As Double = 0.0
        Dim fMoment As Double = 0.0
        If nActiveCount = 1 Then
            ' One term: no aggregation needed.
            Dim fGrid As Double() = fTermGrid(nActive(0))
            Dim fLevel As Double = fLevels(nActive(0))
            For k As Integer = kFirst To kLast
                Dim fValue As Double = fGrid(k)
                If bImpIsProd Then
                    fValue *= fLevel
                ElseIf fValue > fLevel Then
                    fValue = fLevel
                End If
                fArea += fValue
                fMoment += fValue * fGridY(k)
            Next
            ' Trapezoidal rule: the end points of the grid count half.
            If kFirst = 0 Then
                Dim fEnd As Double = 0.5 * Imply(fGrid(0), fLevel)
                fArea -= fEnd
                fMoment -= fEnd * fGridY(0)
            End If
            If kLast = m_nGridPoints - 1 Then
                Dim fEnd As Double = 0.5 * Imply(fGrid(kLast), fLevel)
                fArea -= fEnd
                fMoment -= fEnd * fGridY(kLast)
            End If
        Else
            For k As Integer = kFirst To kLast
                Dim fAggregate As Double = 0.0
                For a As Integer = 0 To nActiveCount - 1
                    Dim t As Integer = nActive(a)
                    Dim fValue As Double = fTermGrid(t)(k)
                    If bImpIsProd Then
                        fValue *= fLevels(t)
                    ElseIf fValue > fLevels(t) Then
                        fValue = fLevels(t)
                    End If
                    If fValue > fAggregate Then fAggregate = fValue
                Next
                If k = 0 OrElse k = m_nGridPoints - 1 Then fAggregate *= 0.5
                fArea += fAggregate
                fMoment += fAggregate * fGridY(k)
            Next
        End If
        If Not fArea > 0.0 Then Return Double.NaN
        Return fMoment / fArea
    End Function

    ''' <summary>The implication of a term's degree by a rule strength (min or prod).</summary>
    Private Function Imply(ByVal fDegree As Double, ByVal fLevel As Double) As Double
        If m_bImpIsProd Then Return fDegree * fLevel
        Return Math.Min(fDegree, fLevel)
    End Function

#End Region

End Class
End Namespace
