' Produces RTF text fragments for the symbols, subscripted quantity names and short formulas that
' the report writes into its document, plus one helper that turns a flange's stiffener flags into
' a tag string. Greek letters come from wrapping a Latin letter in a brace group that selects the
' font whose table number RTFUtils.getFontTableID("symbol") returns, so the font switch ends at
' the closing brace. Subscripts and superscripts follow the group, so they render in the
' surrounding font, and each ends with \nosupersub to return to the normal baseline. The formula
' builders concatenate the single-symbol functions, so changing one symbol's markup changes every
' formula that uses it.
Imports Lorvilor.Utils.RTF

Partial Module MainRtfReport

#Region "Function Character"

    ''' <summary>
    ''' In the Symbol font the letter d is drawn as δ, x as ξ and D as Δ, which is how this and the
    ''' next two functions pick their glyphs. Each returns a self-contained group, for example
    ''' "{\f3d}" if the symbol font has table number 3.
    ''' </summary>
    Function delta() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "d}"
    End Function
    Function csi() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "x}"
    End Function
    Function deltaU() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "D}"
    End Function

    ''' <summary>
    ''' Only the Δ sits inside the Symbol group. The A that follows (and the M and J in the next
    ''' functions) is outside the braces, so it prints as an ordinary Latin capital right after the
    ''' Greek letter.
    ''' </summary>
    Function DeltaA() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "D}A"
    End Function
    Function DeltaM() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "D}M"
    End Function
    ''' <summary>
    ''' \sub lowers the y, and \nosupersub then resets it so that whatever text the caller appends
    ''' next is on the baseline again. The space after each control word is RTF's delimiter and is
    ''' not printed.
    ''' </summary>
    Function DeltaJy() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "D}J \sub y \nosupersub"
    End Function
    ''' <summary>
    ''' \strike1 is inside the brace group with the font change, so only the Greek letter (λ here, η
    ''' below) is struck through; the subscript after the group is not.
    ''' </summary>
    Function Lambdawsg() As String
        Return "{\strike1\f" & RTFUtils.getFontTableID("symbol") & "l}\sub w \nosupersub"
    End Function
    Function eta3sg() As String
        Return "{\strike1\f" & RTFUtils.getFontTableID("symbol") & "h}\sub 3 \nosupersub"
    End Function
    Function eta1sg() As String
        Return "{\strike1\f" & RTFUtils.getFontTableID("symbol") & "h}\sub 1 \nosupersub"
    End Function
    Function eta3() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "h}\sub 3 \nosupersub"
    End Function
    Function eta1() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "h}\sub 1 \nosupersub"
    End Function
#End Region
    ''' <summary>
    ''' The subscript "id" is outside the Symbol group, so its letters stay Latin; moving them
    ''' inside the braces would turn them into Greek glyphs.
    ''' </summary>
    Function SigmaId() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "s}\sub id \nosupersub"
    End Function
    Function etai() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "h}\sub i \nosupersub"
    End Function
    ''' <summary>
    ''' Both letters are inside the Symbol group here, so "Ds" renders as Δσ and "Dt" below renders
    ''' as Δτ. The space before the closing brace is printed in the Symbol font as a gap after the
    ''' pair.
    ''' </summary>
    Function DeltaSigma() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "Ds }"
    End Function

    Function DeltaTau() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "Dt }"
    End Function

    ''' <summary>
    ''' Uses the same Δσ/Δτ pair, but followed by a subscript. This one prints Δσ with "c,red"
    ''' lowered, the comma being plain subscript text.
    ''' </summary>
    Function DeltaSigCred() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "Ds}\sub c,red \nosupersub"
    End Function
    Function DeltaSigC() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "Ds}\sub c \nosupersub"
    End Function
    Function DeltaTauC() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "Dt}\sub c \nosupersub"
    End Function
    Function DeltaSigE2() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "Ds}\sub E,2 \nosupersub"
    End Function
    Function DeltaTauE2() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "Dt}\sub E,2 \nosupersub"
    End Function
    Function DeltaSigE() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "Ds}\sub E \nosupersub"
    End Function
    Function DeltaSigRsk() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "Ds}\sub Rsk \nosupersub"
    End Function
    Function Sigmasmaxf() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "s}\sub s,max,f \nosupersub"
    End Function
    Function Sigmasminf() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "s}\sub s,min,f \nosupersub"
    End Function
    Function Sigmasmaxf0() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "s}\sub s,max,f,0 \nosupersub"
    End Function
    Function Sigmasminf0() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "s}\sub s,min,f,0 \nosupersub"
    End Function
    Function DeltaSigsf() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "Ds}\sub s,f \nosupersub"
    End Function
    ''' <summary>
    ''' The g maps to γ. The space inside the braces is printed before the subscript, unlike the
    ''' sigma functions above, where the letter is followed directly by the closing brace.
    ''' </summary>
    Function GammaMf() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "g }\sub Mf \nosupersub"
    End Function
    Function GammaMfs() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "g }\sub Mf,s \nosupersub"
    End Function
    Function GammaFf() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "g }\sub Ff \nosupersub"
    End Function

    ''' <summary>
    ''' Declared without an As clause, so this and several following functions return Object;
    ''' callers that concatenate with &amp; still receive the string. The trailing \nosupersub here
    ''' has no preceding \sub and only resets the baseline state.
    ''' </summary>
    Function Lambda()
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "l } \nosupersub"
    End Function
    Function Lambda1()
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "l }\sub 1 \nosupersub"
    End Function
    Function Lambda2()
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "l }\sub 2 \nosupersub"
    End Function
    Function Lambda3()
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "l }\sub 3 \nosupersub"
    End Function
    Function Lambda4()
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "l }\sub 4 \nosupersub"
    End Function
    ''' <summary>
    ''' Builds "λ = λ1*λ2*λ3*λ4=" from the single-symbol functions. The trailing "=" leaves the line
    ''' open for the caller to append the computed value.
    ''' </summary>
    Function LambdaProduct()
        Return Lambda() & " = " & Lambda1() & "*" & Lambda2() & "*" & Lambda3() & "*" & Lambda4() & "="
    End Function

    Function LambdaV()
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "l }\sub v \nosupersub"
    End Function

    Function LambdaV1()
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "l }\sub v1 \nosupersub"
    End Function

    Function LambdaV2()
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "l }\sub v2 \nosupersub"
    End Function

    Function LambdaV3()
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "l }\sub v3 \nosupersub"
    End Function

    Function LambdaV4()
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "l }\sub v4 \nosupersub"
    End Function

    ''' <summary>
    ''' Follows the same pattern as LambdaProduct with the v-subscripted lambdas, giving "λv =
    ''' λv1*λv2*λv3*λv4=".
    ''' </summary>
    Function LambdaVProduct()
        Return LambdaV() & " = " & LambdaV1() & "*" & LambdaV2() & "*" & LambdaV3() & "*" & LambdaV4() & "="
    End Function

    Function Lambda_s()
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "l }\sub s \nosupersub"
    End Function
    Function Lambdas1()
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "l }\sub s1 \nosupersub"
    End Function
    Function Lambdas2()
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "l }\sub s2 \nosupersub"
    End Function
    Function Lambdas3()
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "l }\sub s3 \nosupersub"
    End Function
    Function Lambdas4()
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "l }\sub s4 \nosupersub"
    End Function
    Function FiFat()
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "f }\sub fat \nosupersub"
    End Function
    ''' <summary>
    ''' Extends the product pattern with a fifth factor, the φ from FiFat (f in the Symbol font), so
    ''' the text reads "λs = λs1*λs2*λs3*λs4*φfat=".
    ''' </summary>
    Function LambdaSProduct()
        Return Lambda_s() & " = " & Lambdas1() & "*" & Lambdas2() & "*" & Lambdas3() & "*" & Lambdas4() & "*" & FiFat() & "="
    End Function
    Function LambdaMax()
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "l }\sub max \nosupersub"
    End Function
    ''' <summary>
    ''' The k in the Symbol font gives κ.
    ''' </summary>
    Function ks()
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "k }\sub s \nosupersub"
    End Function
    ''' <summary>
    ''' These are plain-font quantity names. The unit "(kN)" is appended after the subscript is
    ''' closed, so it prints at normal size.
    ''' </summary>
    Function Q0()
        Return "Q\sub 0 \nosupersub (kN)"
    End Function
    Function N0()
        Return "N\sub 0 \nosupersub"
    End Function
    Function Nobs()
        Return "N\sub obs \nosupersub"
    End Function
    Function Qml()
        Return "Q\sub ml \nosupersub (kN)"
    End Function
    Function Qmlv()
        Return "Q\sub mlv \nosupersub (kN)"
    End Function
    ''' <summary>
    ''' Uses \super instead of \sub, giving d with a raised 2; \nosupersub clears either state.
    ''' </summary>
    Function dq() As String
        Return "d\super 2 \nosupersub"
    End Function
    Function fck() As String
        Return "f\sub ck \nosupersub"
    End Function
    Function fu() As String
        Return "f\sub u \nosupersub"
    End Function
    Function PRd1() As String
        Return "P\sub Rd1 \nosupersub"
    End Function
    Function PRd2() As String
        Return "P\sub Rd2 \nosupersub"
    End Function

    Function PRd() As String
        Return "P\sub Rd \nosupersub"
    End Function
    Function Ecm() As String
        Return "E\sub cm \nosupersub"
    End Function
    Function GammaV()
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "g }\sub v \nosupersub"
    End Function
    ''' <summary>
    ''' The n maps to ν in the Symbol font, and each of the four functions from here adds a
    ''' subscript after the group.
    ''' </summary>
    Function nuEd()
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "n }\sub Ed \nosupersub"
    End Function
    Function nuRd()
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "n }\sub Rd \nosupersub"
    End Function
    Function vLk()
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "n }\sub L,k \nosupersub"
    End Function
    Function vLEd()
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "n }\sub L,Ed \nosupersub"
    End Function
    Function SigmaSup() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "s}\sub sup \nosupersub"
    End Function
    Function SigmaInf() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "s}\sub inf \nosupersub"
    End Function

    Function SigmaEd() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "s}\sub Ed \nosupersub"
    End Function
    Function TauEd() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "t}\sub Ed \nosupersub"
    End Function
    Function Sigcr0E() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "s}\sub cr0E \nosupersub"
    End Function
    Function SigCr() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "s}\sub cr \nosupersub"
    End Function
    ''' <summary>
    ''' The "(P) " and "(C) " labels follow \nosupersub, so they sit on the baseline. Each ends with
    ''' a space that separates it from whatever the caller appends.
    ''' </summary>
    Function SigCrP() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "s}\sub cr \nosupersub (P) "
    End Function
    Function SigCrC() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "s}\sub cr \nosupersub (C) "
    End Function
    ''' <summary>
    ''' Maps the flange's stiffener flags to one tag string. The checks run in a fixed order, so
    ''' when more than one flag is true the first match wins: with IsNoStiffened false and both
    ''' IsVshaped and IsLshaped true, the result is "_V_".
    ''' </summary>
    Function GetStiffType(ByVal Flange As CPannelliFlange) As String
        Dim tipoStiff As String
        If Flange.IsNoStiffened Then
            tipoStiff = "_NO_"
        ElseIf Flange.IsVshaped Then
            tipoStiff = "_V_"
        ElseIf Flange.IsLshaped Then
            tipoStiff = "_L_"
        ElseIf Flange.IsTshaped Then
            tipoStiff = "_T_"
        Else
            tipoStiff = "_NO_"
        End If
        Return tipoStiff
    End Function

    Function NB() As String
        Return "N\sub B \nosupersub"
    End Function
    Function NA() As String
        Return "N\sub A \nosupersub"
    End Function
    Function MaEd() As String
        Return "M\sub a,Ed \nosupersub"
    End Function
    Function McEd() As String
        Return "M\sub c,Ed \nosupersub"
    End Function
    Function MelRd() As String
        Return "M\sub el,Rd \nosupersub"
    End Function
    Function MplRd() As String
        Return "M\sub pl,Rd \nosupersub"
    End Function
    Function NelB() As String
        Return "N\sub el,B \nosupersub"
    End Function
    Function NplB() As String
        Return "N\sub pl,B \nosupersub"
    End Function
    ''' <summary>
    ''' Reuses NB, NA and PRd, giving "(NB - NA)/(PRd*L )(m^-1 )" with the -1 raised as a
    ''' superscript for the unit.
    ''' </summary>
    Function NumStudplFormula() As String
        Return "(" & NB() & " - " & NA() & ")/(" & PRd() & "*L )(m\super -1 \nosupersub )"
    End Function
    Function fcm() As String
        Return "f\sub cm \nosupersub"
    End Function
    Function t0() As String
        Return "t\sub 0 \nosupersub"
    End Function
    Function ts() As String
        Return "t\sub s \nosupersub"
    End Function
    Function h0() As String
        Return "h\sub 0 \nosupersub"
    End Function
    ''' <summary>
    ''' The j maps to φ in the Symbol font, and in the functions that follow b maps to β, a to α and
    ''' e to ε.
    ''' </summary>
    Function phi() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "j}"
    End Function
    Function phi0()
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "j}\sub 0 \nosupersub"
    End Function
    ''' <summary>
    ''' There is no space before \nosupersub here; the backslash alone ends the subscript text, so
    ''' "c" is lowered without a trailing space.
    ''' </summary>
    Function betac()
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "b}\sub c\nosupersub"
    End Function
    Function phiRH()
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "j}\sub RH \nosupersub"
    End Function
    Function alfa1() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "a}\sub 1 \nosupersub"
    End Function
    Function alfa2() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "a}\sub 2 \nosupersub"
    End Function
    Function alfa3() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "a}\sub 3 \nosupersub"
    End Function
    Function betaH()
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "b}\sub H \nosupersub"
    End Function
    Function Eps() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "e}"
    End Function
    Function Epss() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "e}\sub s \nosupersub"
    End Function
    Function Epscd() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "e}\sub cd \nosupersub"
    End Function
    Function Epsca() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "e}\sub ca \nosupersub"
    End Function
    Function betads()
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "b}\sub ds \nosupersub"
    End Function
    Function kh()
        Return "k\sub h \nosupersub"
    End Function
    Function Epscd0() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "e}\sub cd,0 \nosupersub"
    End Function
    Function alfads1()
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "a}\sub ds1 \nosupersub"
    End Function
    Function alfads2()
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "a}\sub ds2 \nosupersub"
    End Function
    Function fcm0() As String
        Return "f\sub cm0 \nosupersub"
    End Function
    Function betaRH()
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "b}\sub RH \nosupersub"
    End Function
    Function betaas()
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "b}\sub as \nosupersub"
    End Function
    Function Epscaoo() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "e}\sub caoo \nosupersub"
    End Function
    ''' <summary>
    ''' Written entirely in the surrounding font: the n, E, G and parentheses are Latin text, and
    ''' only the 0 of t0 inside the parentheses is subscripted. phitt0 below uses the same argument
    ''' text after a Symbol φ.
    ''' </summary>
    Function nEtt0() As String
        Return "nE(t,t\sub 0\nosupersub)"
    End Function
    Function nGtt0() As String
        Return "nG(t,t\sub 0\nosupersub)"
    End Function
    Function phitt0() As String
        Return "{\f" & RTFUtils.getFontTableID("symbol") & "j}(t,t\sub 0\nosupersub)"
    End Function

End Module
