' A plain stand-in for the outside analysis program dalmenix.exe (a finite-element analysis of the
' tub girders, which cannot be had). DalroLin's PrepareInput writes utinp.txt beside this program;
' this reads it and writes, beside itself, the result files that the readers in Module1.vb read.
' Exit code 0 on success, 1 when utinp.txt is missing or cannot be read, 2 when it cannot be solved.
'
' What it computes, plainly (in, kips, ksi; E = 29000 ksi, G = E / 2.6); every value follows from
' utinp.txt:
' - Each girder is a straight continuous beam of length lgbr with a node every 24 in (the
'   program's sections), pinned at the node nearest each support. Element e takes the web (tw),
'   bottom (tb) and top flange (tt) thicknesses of the segments holding its midpoint.
' - Section, y up from the bottom flange: bottom flange botfl x tb at y = 0; two webs of length
'   Lw = Sqr(webd^2 + ((topl - botfl) / 2)^2) from y = 0 to webd; two top flanges tfw x tt at
'   y = webd; the deck (deckw / ngird wide, deckt thick, on the top flanges) acts once that run's
'   modulus Ec of its segment is more than the 1E-05 placeholder, as its area / n, n = E / Ec.
'   A, ybar and I follow. A0 = (topl + botfl) / 2 * webd.
' - Torsion constant: the deck (deckt / n) and top lateral braces (teq = (E / G) Ab a topl / d^3
'   along a brace of length a, d = Sqr(a^2 + topl^2)) close the box: J = 4 A0^2 / (2 Lw / tw +
'   botfl / tb + topl / ttop); else it is open: J = (2 Lw tw^3 + botfl tb^3 + 2 tfw tt^3) / 3.
' - Loads per run and girder: each deck segment's loading (k/ft) / 12 / ngird over its length,
'   and in run 1 with the self-weight flag the steel area times 0.490 / 1728 kip/in^3.
' - One banded stiffness solve per run gives deflection (in, up +), shear (kips), moment (kip-ft,
'   sagging +) and reactions (kips, up +). With a radius R (girder 1 at R + offset, girder 2 at
'   R - offset) the distributed torque m = M / Rg loads a torsion bar held at the supports, which
'   gives the torque (kip-ft) and the cross-section rotation (radians); straight gives zero.
'   With two girders deflection, rotation and forces are girder 1's (the outer one).
' - Stresses per element, at its midpoint: normal s = M (ybar - y) / I (tension +; the deck point
'   divided by n). Shear: V Q / (I t) in the flanges (Q from the free tips, and from the middle of
'   the bottom flange), V Q(y) / (2 I tw) in the webs (Q of all above the cut), plus T / (2 A0 t)
'   (closed) or T t / J (open) on the webs and bottom flange (+ left web, bottom; - right web).
' - The 26 section points of a girder: 1-3 left top flange (outer tip, middle, inner tip), 4-6
'   right top flange (inner tip, middle, outer tip), 7-13 left web from top to bottom, 14-18
'   bottom flange from left edge to right edge, 19-25 right web from bottom to top, 26 top of the
'   deck above the girder (0 while the deck does not act). With two girders 27-52 are girder 2's.
' - Braces, by statics from M and T (kip-in) at the brace, with stop = M (ybar - webd) / I the top
'   flange stress, Atf = tfw tt, Ab the brace area; with two girders girder 2's list follows.
'   Internal brace (top strut halves 1, 2; diagonals 3, 4 from the bottom corners up to the strut
'   middle): P = T / webd, F1 = P / 2, F2 = -P / 2, F3 = -P Ld / botfl,
'   F4 = -F3, Ld = Sqr((botfl / 2)^2 + webd^2). External brace between the two girders (top strut
'   1; bottom chord halves 2, 3; diagonals 4, 5 from the strut ends down to the chord middle),
'   s its share of length (half the gaps to the next external braces or girder ends), D = 2 offset,
'   be = D - topl, Le = Sqr((be / 2)^2 + webd^2): Ve = (M1 + M2) s / (R D) (V-load), F1 = stop Atf
'   s / R (radial push of a curved top flange), F2 = -Ve be / (2 webd), F3 = -F2, F4 = Ve Le /
'   webd, F5 = -F4; all zero when straight. Top lateral brace (a = loc2 - loc1, d = Sqr(a^2 +
'   topl^2), at its middle): F = (+ type 1, - type 2) T d / (2 A0) + stop Ab (a / d)^2.
' - Buckling: the top flanges are held at the girder ends, supports, internal braces and top
'   lateral brace ends, and along wholly deck-acting lengths. An unbraced length L gives the
'   eigenvalues k^2 Pcr / P (k = 1, 2, ...; Pcr = pi^2 E (tt tfw^3 / 12) / L^2; P the largest top
'   flange compression of that run's load in it); the lowest are the modes (0: none). A mode
'   moves the top flanges sideways by webd / 4 * Sin(k pi (x - a) / L), the webs linearly down to
'   the bottom flange, which stays.
' - Linear mode writes each run's increment; buckling mode each run's total (state after it).
' Files (comma-separated, CR LF; per run): def/rot "run, r, nsec" then "sec, value"; sec "sec, V,
' M, T"; str "run, r, nelem" then per element rows "elem, 13 values": normal 1-13, 14-26 (27-39,
' 40-52), then shear likewise; rxn "run r" then "support, sec, one reaction per girder"; ibr, ebr,
' axf "run, r, count" then "brace, forces"; csc "run r", then per mode the eigenvalue and per
' section "sec, x1, y1, ... x33, y33 (... x66, y66)" (the frmBuckledShape outline: 1-2 and 3-4
' left top flange around 9, 5-6 and 7-8 right top flange around 33, 9-17 left web down, 17-25
' bottom flange, 25-33 right web up; from the bottom flange middle, or the middle between two).
Module Dalmenix
    Const Es As Double = 29000.0, Gs As Double = Es / 2.6, Gam As Double = 0.49 / 1728.0, Dx As Double = 24.0

    Dim lines As New List(Of String), pos As Integer
    Dim ngird, nn, ne, nRuns, nDeck, nModes As Integer
    Dim rcurv, lgbr, offset, webd, botfl, topl, tfw, deckw, deckt, lw, a0 As Double
    Dim selfWt, buckle As Boolean
    Dim wSeg(,), bSeg(,), tSeg(,), ib(,), eb(,), tp(,), sup(,), deckLen(), ec(,), load(,) As Double

    Structure Sec
        Dim tw, tb, tt, asteel, ad, yd, yb, i, j, n As Double
        Dim closed As Boolean
    End Structure

    Function Main() As Integer
        Dim dir As String = AppDomain.CurrentDomain.BaseDirectory
        Try
            ReadInput(Path.Combine(dir, "utinp.txt"))
        Catch ex As Exception
            Console.Error.WriteLine("dalmenix: cannot read utinp.txt: " & ex.Message)
            Return 1
        End Try
        Try
            Analyse(dir)
        Catch ex As Exception
            Console.Error.WriteLine("dalmenix: " & ex.Message)
            Return 2
        End Try
        Return 0
    End Function

    ' ---- utinp.txt, in the order PrepareInput writes it ----
    Function NextLine() As String
        If pos >= lines.Count Then Throw New InvalidDataException("utinp.txt ends early")
        pos += 1
        Return lines(pos - 1)
    End Function

    Sub Expect(key As String)
        Dim s As String = NextLine()
        If s <> key Then Throw New InvalidDataException("expected """ & key & """, found """ & s & """")
    End Sub

    Function Nums() As Double()
        Dim parts() As String = NextLine().Split(","c)
        Dim v(parts.Length - 1) As Double
        For k As Integer = 0 To parts.Length - 1
            v(k) = Double.Parse(parts(k).Trim(), NumberStyles.Float, CultureInfo.InvariantCulture)
        Next
        Return v
    End Function

    Function Num() As Double
        Return Nums()(0)
    End Function

    Function ReadList(key As String, width As Integer) As Double(,)
        Expect(key)
        Dim n As Integer = CInt(Num())
        Dim t(Math.Max(n, 0) - 1, width - 1) As Double
        For r As Integer = 0 To n - 1
            Dim v() As Double = Nums()
            If v.Length < width Then Throw New InvalidDataException(key & ": " & width & " values expected")
            For c As Integer = 0 To width - 1
                t(r, c) = v(c)
            Next
        Next
        Return t
    End Function

    Sub ReadInput(file As String)
        lines.Clear() : pos = 0
        For Each s As String In IO.File.ReadAllLines(file)
            If s.Trim() <> "" Then lines.Add(s.Trim())
        Next
        Expect("prname") : NextLine()
        Expect("ngird") : ngird = CInt(Num())
        If ngird <> 1 And ngird <> 2 Then Throw New InvalidDataException("ngird must be 1 or 2")
        Expect("rcurv") : rcurv = Num()
        Expect("lgbr") : lgbr = Num()
        Expect("offset") : offset = Num()
        Expect("secdim")
        Dim d() As Double = Nums()
        If d.Length < 6 Then Throw New InvalidDataException("secdim: 6 values expected")
        webd = d(0) : botfl = d(1) : topl = d(2) : tfw = d(3) : deckw = d(4) : deckt = d(5)
        wSeg = ReadList("webthick", 2) : bSeg = ReadList("botfthick", 2) : tSeg = ReadList("tfthick", 2)
        ib = ReadList("internal_brace", 3) : eb = ReadList("external_brace", 3) : tp = ReadList("top_lateral", 4)
        ReadList("web_stiffener", 3) : sup = ReadList("support", 1) : ReadList("studs", 3)
        Expect("pour_seq") : nRuns = CInt(Num()) : nDeck = CInt(Num())
        If nRuns > 0 And nDeck > 0 Then
            ReDim deckLen(nDeck - 1), ec(nRuns - 1, nDeck - 1), load(nRuns - 1, nDeck - 1)
            For k As Integer = 0 To nDeck - 1
                deckLen(k) = Num()
            Next
            For r As Integer = 0 To nRuns - 1
                For k As Integer = 0 To nDeck - 1
                    Dim v() As Double = Nums()
                    If v.Length < 3 Then Throw New InvalidDataException("pour_seq: 3 values expected")
                    ec(r, k) = v(0) : load(r, k) = v(2)
                Next
            Next
            selfWt = Num() <> 0
        Else
            nDeck = 0 : selfWt = False
        End If
        Expect("buckle") : buckle = Nums()(0) <> 0 : nModes = CInt(Num())
        Expect("end")
        ne = CInt(Math.Floor(lgbr / Dx + 0.000001)) : nn = ne + 1
        If ne < 1 Then Throw New InvalidDataException("lgbr is shorter than one 24 in element")
        If webd <= 0 Or botfl <= 0 Or topl <= 0 Or tfw <= 0 Then Throw New InvalidDataException("section dimensions must be positive")
        If wSeg.GetLength(0) < 1 Or bSeg.GetLength(0) < 1 Or tSeg.GetLength(0) < 1 Then Throw New InvalidDataException("no plate thickness")
        lw = Math.Sqrt(webd ^ 2 + ((topl - botfl) / 2) ^ 2)
        a0 = (topl + botfl) / 2 * webd
    End Sub

    ' ---- section properties ----
    Function SegVal(seg(,) As Double, x As Double) As Double
        Dim a As Double = 0
        For k As Integer = 0 To seg.GetLength(0) - 1
            a += seg(k, 0)
            If x < a Then Return seg(k, 1)
        Next
        Return seg(seg.GetLength(0) - 1, 1)
    End Function

    Function DeckVal(v(,) As Double, r As Integer, x As Double) As Double
        Dim a As Double = 0
        For k As Integer = 0 To nDeck - 1
            a += deckLen(k)
            If x < a Or k = nDeck - 1 Then Return v(r, k)
        Next
        Return 0
    End Function

    Function Section(e As Integer, r As Integer) As Sec
        Dim s As Sec, x As Double = (e + 0.5) * Dx
        s.tw = SegVal(wSeg, x) : s.tb = SegVal(bSeg, x) : s.tt = SegVal(tSeg, x)
        Dim ab As Double = botfl * s.tb, aw As Double = lw * s.tw, at As Double = tfw * s.tt
        s.asteel = ab + 2 * aw + 2 * at
        Dim eConc As Double = DeckVal(ec, r, x)
        s.n = If(eConc > 0.00001, Es / eConc, 0)
        s.ad = If(s.n > 0, deckw / ngird * deckt / s.n, 0)
        s.yd = webd + s.tt / 2 + deckt / 2
        s.yb = (aw * webd + 2 * at * webd + s.ad * s.yd) / (s.asteel + s.ad)
        s.i = ab * s.tb ^ 2 / 12 + ab * s.yb ^ 2 + 2 * (aw * webd ^ 2 / 12 + aw * (webd / 2 - s.yb) ^ 2) +
              2 * (at * s.tt ^ 2 / 12 + at * (webd - s.yb) ^ 2) + s.ad * deckt ^ 2 / 12 + s.ad * (s.yd - s.yb) ^ 2
        Dim ttop As Double = If(s.n > 0, deckt / s.n, 0)
        For k As Integer = 0 To tp.GetLength(0) - 1
            Dim a As Double = tp(k, 2) - tp(k, 1)
            If a > 0 And x >= tp(k, 1) And x <= tp(k, 2) Then ttop += Es / Gs * tp(k, 3) * a * topl / (a ^ 2 + topl ^ 2) ^ 1.5
        Next
        s.closed = ttop > 0
        If s.closed Then
            s.j = 4 * a0 ^ 2 / (2 * lw / s.tw + botfl / s.tb + topl / ttop)
        Else
            s.j = (2 * lw * s.tw ^ 3 + botfl * s.tb ^ 3 + 2 * tfw * s.tt ^ 3) / 3
        End If
        Return s
    End Function

    ' ---- banded solver: K(i, hb + j - i) holds row i, column j ----
    Sub Hold(k(,) As Double, f() As Double, i As Integer, hb As Integer)
        For j As Integer = Math.Max(0, i - hb) To Math.Min(f.Length - 1, i + hb)
            k(i, hb + j - i) = 0 : k(j, hb + i - j) = 0
        Next
        k(i, hb) = 1 : f(i) = 0
    End Sub

    Sub Solve(k(,) As Double, f() As Double, hb As Integer)
        Dim n As Integer = f.Length, big As Double = 0
        For i As Integer = 0 To n - 1
            big = Math.Max(big, Math.Abs(k(i, hb)))
        Next
        For c As Integer = 0 To n - 1
            If Math.Abs(k(c, hb)) <= big * 0.000000000001 Then Throw New InvalidOperationException("the stiffness matrix is singular")
            For i As Integer = c + 1 To Math.Min(c + hb, n - 1)
                Dim m As Double = k(i, hb + c - i) / k(c, hb)
                If m <> 0 Then
                    For j As Integer = c To Math.Min(c + hb, n - 1)
                        k(i, hb + j - i) -= m * k(c, hb + j - c)
                    Next
                    f(i) -= m * f(c)
                End If
            Next
        Next
        For i As Integer = n - 1 To 0 Step -1
            Dim s As Double = f(i)
            For j As Integer = i + 1 To Math.Min(i + hb, n - 1)
                s -= k(i, hb + j - i) * f(j)
            Next
            f(i) = s / k(i, hb)
        Next
    End Sub

    Function BeamK(ei As Double) As Double(,)
        Dim L As Double = Dx, c As Double = ei / L ^ 3
        Return New Double(,) {{12 * c, 6 * L * c, -12 * c, 6 * L * c}, {6 * L * c, 4 * L * L * c, -6 * L * c, 2 * L * L * c},
                              {-12 * c, -6 * L * c, 12 * c, -6 * L * c}, {6 * L * c, 2 * L * L * c, -6 * L * c, 4 * L * L * c}}
    End Function

    Function SupportNode(k As Integer) As Integer
        Return CInt(Math.Min(Math.Max(Math.Floor(sup(k, 0) / Dx + 0.5), 0), nn - 1))
    End Function

    ' ---- the analysis ----
    Sub Analyse(dir As String)
        Dim nSup As Integer = sup.GetLength(0), nIb As Integer = ib.GetLength(0), nTp As Integer = tp.GetLength(0)
        Dim nEb As Integer = If(ngird = 2, eb.GetLength(0), 0)
        Dim held As New HashSet(Of Integer)
        For k As Integer = 0 To nSup - 1 : held.Add(SupportNode(k)) : Next
        If held.Count < 2 Then Throw New InvalidOperationException("the girder needs supports at two different sections")
        Dim sizes() As Integer = {nn, nn, nn, nn, nn, ne * 26 * ngird, ne * 26 * ngird, nSup * ngird, nIb * ngird * 4, nEb * 5, nTp * ngird}
        Dim tot(10)() As Double
        For q As Integer = 0 To 10
            ReDim tot(q)(sizes(q) - 1)
        Next
        Dim fDef = Open(dir, "def0987.txt"), fRot = Open(dir, "rot0987.txt"), fSec = Open(dir, "sec0987.txt"),
            fStr = Open(dir, "str0987.txt"), fRxn = Open(dir, "rxn0987.txt"), fIbr = Open(dir, "ibr0987.txt"),
            fEbr = Open(dir, "ebr0987.txt"), fAxf = Open(dir, "axf0987.txt")
        Dim fCsc As StreamWriter = If(buckle, Open(dir, "csc0987.txt"), Nothing)

        For r As Integer = 0 To nRuns - 1
            Dim res(10)() As Double
            For q As Integer = 0 To 10
                ReDim res(q)(sizes(q) - 1)
            Next
            Dim s(ne - 1) As Sec, w(ne - 1) As Double
            For e As Integer = 0 To ne - 1
                s(e) = Section(e, r)
                w(e) = If(nDeck > 0, DeckVal(load, r, (e + 0.5) * Dx), 0) / 12 / ngird + If(r = 0 And selfWt, Gam * s(e).asteel, 0)
            Next

            ' Beam: one solve, shared by the girders (each carries the same share).
            Dim kb(2 * nn - 1, 6) As Double, u(2 * nn - 1) As Double
            For e As Integer = 0 To ne - 1
                Dim ke(,) As Double = BeamK(Es * s(e).i)
                Dim fe() As Double = {-w(e) * Dx / 2, -w(e) * Dx ^ 2 / 12, -w(e) * Dx / 2, w(e) * Dx ^ 2 / 12}
                For a As Integer = 0 To 3
                    For b As Integer = 0 To 3
                        kb(2 * e + a, 3 + b - a) += ke(a, b)
                    Next
                    u(2 * e + a) += fe(a)
                Next
            Next
            For k As Integer = 0 To nSup - 1
                Hold(kb, u, 2 * SupportNode(k), 3)
            Next
            Solve(kb, u, 3)
            Dim mi(ne - 1), mj(ne - 1), vi(ne - 1), vj(ne - 1), rNode(nn - 1) As Double
            For e As Integer = 0 To ne - 1
                Dim ke(,) As Double = BeamK(Es * s(e).i)
                Dim fe() As Double = {-w(e) * Dx / 2, -w(e) * Dx ^ 2 / 12, -w(e) * Dx / 2, w(e) * Dx ^ 2 / 12}
                Dim f(3) As Double
                For a As Integer = 0 To 3
                    f(a) = -fe(a)
                    For b As Integer = 0 To 3
                        f(a) += ke(a, b) * u(2 * e + b)
                    Next
                Next
                vi(e) = f(0) : mi(e) = -f(1) : vj(e) = -f(2) : mj(e) = f(3)
                rNode(e) += f(0) : rNode(e + 1) += f(2)
            Next
            For c As Integer = 0 To nn - 1
                res(0)(c) = u(2 * c)
                res(2)(c) = If(c < ne, vi(Math.Min(c, ne - 1)), vj(ne - 1))
                res(3)(c) = If(c < ne, mi(Math.Min(c, ne - 1)), mj(ne - 1)) / 12
            Next
            For k As Integer = 0 To nSup - 1
                Dim same As Integer = 0
                For k2 As Integer = 0 To nSup - 1
                    If SupportNode(k2) = SupportNode(k) Then same += 1
                Next
                For g As Integer = 0 To ngird - 1
                    res(7)(k * ngird + g) = rNode(SupportNode(k)) / same
                Next
            Next

            ' Torsion, per girder: m = M / Rg on a bar held at the supports.
            Dim ti(ngird - 1, ne - 1), tj(ngird - 1, ne - 1) As Double
            For g As Integer = 0 To ngird - 1
                Dim rg As Double = rcurv + If(ngird = 2, If(g = 0, offset, -offset), 0)
                If rcurv <= 0 Or rg <= 0 Then Continue For
                Dim kt(nn - 1, 2) As Double, phi(nn - 1), mt(ne - 1) As Double
                For e As Integer = 0 To ne - 1
                    Dim c As Double = Gs * s(e).j / Dx
                    kt(e, 1) += c : kt(e, 2) -= c : kt(e + 1, 0) -= c : kt(e + 1, 1) += c
                    mt(e) = (mi(e) + mj(e)) / 2 / rg
                    phi(e) += mt(e) * Dx / 2 : phi(e + 1) += mt(e) * Dx / 2
                Next
                For k As Integer = 0 To nSup - 1
                    Hold(kt, phi, SupportNode(k), 1)
                Next
                Solve(kt, phi, 1)
                For e As Integer = 0 To ne - 1
                    Dim tm As Double = Gs * s(e).j * (phi(e + 1) - phi(e)) / Dx
                    ti(g, e) = tm + mt(e) * Dx / 2 : tj(g, e) = tm - mt(e) * Dx / 2
                Next
                If g = 0 Then
                    For c As Integer = 0 To nn - 1
                        res(1)(c) = phi(c)
                        res(4)(c) = If(c < ne, ti(0, Math.Min(c, ne - 1)), tj(0, ne - 1)) / 12
                    Next
                End If
            Next

            ' Stresses at the element midpoints.
            For e As Integer = 0 To ne - 1
                For g As Integer = 0 To ngird - 1
                    Stresses(s(e), (mi(e) + mj(e)) / 2 + w(e) * Dx ^ 2 / 8, (vi(e) + vj(e)) / 2, (ti(g, e) + tj(g, e)) / 2,
                             res(5), res(6), (e * ngird + g) * 26)
                Next
            Next

            ' Braces.
            For g As Integer = 0 To ngird - 1
                For k As Integer = 0 To nIb - 1
                    Dim p As Double = TorqueAt(ti, tj, g, ib(k, 0)) / webd
                    Dim f3 As Double = -p * Math.Sqrt((botfl / 2) ^ 2 + webd ^ 2) / botfl
                    Dim ofs As Integer = (g * nIb + k) * 4
                    res(8)(ofs) = p / 2 : res(8)(ofs + 1) = -p / 2 : res(8)(ofs + 2) = f3 : res(8)(ofs + 3) = -f3
                Next
                For k As Integer = 0 To nTp - 1
                    Dim a As Double = tp(k, 2) - tp(k, 1), d As Double = Math.Sqrt(a ^ 2 + topl ^ 2), xm As Double = (tp(k, 1) + tp(k, 2)) / 2
                    res(10)(g * nTp + k) = If(tp(k, 0) = 2, -1, 1) * TorqueAt(ti, tj, g, xm) * d / (2 * a0) +
                                           TopStress(s, mi, vi, w, xm) * tp(k, 3) * (a / d) ^ 2
                Next
            Next
            For k As Integer = 0 To nEb - 1
                If rcurv <= 0 Then Exit For
                Dim x As Double = eb(k, 0), lo As Double = 0, hi As Double = lgbr
                For k2 As Integer = 0 To nEb - 1
                    If eb(k2, 0) < x Then lo = Math.Max(lo, eb(k2, 0))
                    If eb(k2, 0) > x Then hi = Math.Min(hi, eb(k2, 0))
                Next
                Dim sh As Double = (hi - lo) / 2, be As Double = 2 * offset - topl
                Dim ve As Double = 2 * MomentAt(mi, vi, w, x) * sh / (rcurv * 2 * offset)
                res(9)(k * 5) = TopStress(s, mi, vi, w, x) * tfw * s(ElemAt(x)).tt * sh / rcurv
                res(9)(k * 5 + 1) = -ve * be / (2 * webd) : res(9)(k * 5 + 2) = ve * be / (2 * webd)
                res(9)(k * 5 + 3) = ve * Math.Sqrt((be / 2) ^ 2 + webd ^ 2) / webd : res(9)(k * 5 + 4) = -res(9)(k * 5 + 3)
            Next

            ' Totals, and the run's block in each file.
            For q As Integer = 0 To 10
                For k As Integer = 0 To sizes(q) - 1
                    tot(q)(k) += res(q)(k)
                Next
            Next
            Dim o() As Double
            o = If(buckle, tot(0), res(0)) : Line(fDef, "run", r + 1, nn)
            For c As Integer = 0 To nn - 1 : Line(fDef, c + 1, o(c)) : Next
            o = If(buckle, tot(1), res(1)) : Line(fRot, "run", r + 1, nn)
            For c As Integer = 0 To nn - 1 : Line(fRot, c + 1, o(c)) : Next
            Line(fSec, "run", r + 1, nn)
            For c As Integer = 0 To nn - 1
                If buckle Then Line(fSec, c + 1, tot(2)(c), tot(3)(c), tot(4)(c)) Else Line(fSec, c + 1, res(2)(c), res(3)(c), res(4)(c))
            Next
            Line(fStr, "run", r + 1, ne)
            For e As Integer = 0 To ne - 1
                For q As Integer = 5 To 6
                    o = If(buckle, tot(q), res(q))
                    For h As Integer = 0 To 2 * ngird - 1
                        Dim row As New List(Of Object) From {e + 1}
                        For k As Integer = 0 To 12
                            row.Add(o(e * 26 * ngird + h * 13 + k))
                        Next
                        Line(fStr, row.ToArray())
                    Next
                Next
            Next
            o = If(buckle, tot(7), res(7)) : Line(fRxn, "run " & (r + 1))
            For k As Integer = 0 To nSup - 1
                If ngird = 1 Then Line(fRxn, "support", SupportNode(k) + 1, o(k)) Else Line(fRxn, "support", SupportNode(k) + 1, o(2 * k), o(2 * k + 1))
            Next
            o = If(buckle, tot(8), res(8)) : Line(fIbr, "run", r + 1, nIb * ngird)
            For k As Integer = 0 To nIb * ngird - 1 : Line(fIbr, k + 1, o(4 * k), o(4 * k + 1), o(4 * k + 2), o(4 * k + 3)) : Next
            o = If(buckle, tot(9), res(9)) : Line(fEbr, "run", r + 1, nEb)
            For k As Integer = 0 To nEb - 1 : Line(fEbr, k + 1, o(5 * k), o(5 * k + 1), o(5 * k + 2), o(5 * k + 3), o(5 * k + 4)) : Next
            o = If(buckle, tot(10), res(10)) : Line(fAxf, "run", r + 1, nTp * ngird)
            For k As Integer = 0 To nTp * ngird - 1 : Line(fAxf, k + 1, o(k)) : Next
            If buckle Then Buckling(fCsc, r, s, mi, mj, w)
        Next
        For Each f As StreamWriter In {fDef, fRot, fSec, fStr, fRxn, fIbr, fEbr, fAxf, fCsc}
            If f IsNot Nothing Then f.Close()
        Next
    End Sub

    Sub Stresses(s As Sec, m As Double, v As Double, t As Double, nrm() As Double, shr() As Double, o As Integer)
        Dim qTop As Double = 2 * tfw * s.tt * (webd - s.yb) + s.ad * (s.yd - s.yb)
        Dim tWeb As Double = If(s.closed, t / (2 * a0 * s.tw), t * s.tw / s.j)
        Dim tBot As Double = If(s.closed, t / (2 * a0 * s.tb), t * s.tb / s.j)
        For k As Integer = 0 To 5
            nrm(o + k) = m * (s.yb - webd) / s.i
        Next
        shr(o + 1) = v * (tfw / 2) * (webd - s.yb) / s.i : shr(o + 4) = shr(o + 1)
        For k As Integer = 0 To 6
            Dim y As Double = webd * (1 - k / 6.0), q As Double = qTop + 2 * s.tw * lw * (webd - y) / webd * ((webd + y) / 2 - s.yb)
            nrm(o + 6 + k) = m * (s.yb - y) / s.i : nrm(o + 24 - k) = nrm(o + 6 + k)
            shr(o + 6 + k) = v * q / (2 * s.i * s.tw) + tWeb : shr(o + 24 - k) = v * q / (2 * s.i * s.tw) - tWeb
        Next
        For k As Integer = 0 To 4
            nrm(o + 13 + k) = m * s.yb / s.i
            shr(o + 13 + k) = -v * botfl * (k / 4.0 - 0.5) * s.yb / s.i + tBot
        Next
        nrm(o + 25) = If(s.n > 0, m * (s.yb - (webd + s.tt / 2 + deckt)) / s.i / s.n, 0)
    End Sub

    Function ElemAt(x As Double) As Integer
        Return CInt(Math.Min(Math.Max(Math.Floor(x / Dx), 0), ne - 1))
    End Function

    Function MomentAt(mi() As Double, vi() As Double, w() As Double, x As Double) As Double
        Dim e As Integer = ElemAt(x), z As Double = x - e * Dx
        Return mi(e) + vi(e) * z - w(e) * z * z / 2
    End Function

    Function TorqueAt(ti(,) As Double, tj(,) As Double, g As Integer, x As Double) As Double
        Dim e As Integer = ElemAt(x), z As Double = (x - e * Dx) / Dx
        Return ti(g, e) * (1 - z) + tj(g, e) * z
    End Function

    Function TopStress(s() As Sec, mi() As Double, vi() As Double, w() As Double, x As Double) As Double
        Dim se As Sec = s(ElemAt(x))
        Return MomentAt(mi, vi, w, x) * (se.yb - webd) / se.i
    End Function

    ' Eigenvalues and buckled outlines of one run (see the top comment).
    Sub Buckling(f As StreamWriter, r As Integer, s() As Sec, mi() As Double, mj() As Double, w() As Double)
        Dim pts As New List(Of Double) From {0, lgbr}
        For k As Integer = 0 To sup.GetLength(0) - 1 : pts.Add(sup(k, 0)) : Next
        For k As Integer = 0 To ib.GetLength(0) - 1 : pts.Add(ib(k, 0)) : Next
        For k As Integer = 0 To tp.GetLength(0) - 1 : pts.Add(tp(k, 1)) : pts.Add(tp(k, 2)) : Next
        pts.Sort()
        Dim modes As New List(Of Double())    ' {eigenvalue, a, b, k}
        For p As Integer = 0 To pts.Count - 2
            Dim a As Double = Math.Max(pts(p), 0), b As Double = Math.Min(pts(p + 1), lgbr)
            If b - a < 0.000001 Then Continue For
            Dim comp As Double = 0, ttMin As Double = Double.MaxValue, deck As Boolean = True
            For e As Integer = ElemAt(a) To ElemAt(b - 0.000001)
                Dim at As Double = tfw * s(e).tt * (webd - s(e).yb) / s(e).i
                comp = Math.Max(comp, Math.Max(mi(e), Math.Max(mj(e), (mi(e) + mj(e)) / 2 + w(e) * Dx ^ 2 / 8)) * at)
                ttMin = Math.Min(ttMin, s(e).tt) : deck = deck And s(e).n > 0
            Next
            If deck Or comp <= 0 Then Continue For
            Dim pcr As Double = Math.PI ^ 2 * Es * ttMin * tfw ^ 3 / 12 / (b - a) ^ 2
            For k As Integer = 1 To nModes
                modes.Add(New Double() {k * k * pcr / comp, a, b, k})
            Next
        Next
        modes.Sort(Function(x, y) x(0).CompareTo(y(0)))
        Line(f, "run " & (r + 1))
        For md As Integer = 0 To nModes - 1
            Dim m() As Double = If(md < modes.Count, modes(md), New Double() {0, 0, 0, 0})
            Line(f, m(0))
            For c As Integer = 0 To nn - 1
                Dim x As Double = c * Dx, u As Double = 0
                If m(2) > m(1) And x >= m(1) And x <= m(2) Then u = webd / 4 * Math.Sin(m(3) * Math.PI * (x - m(1)) / (m(2) - m(1)))
                Dim row As New List(Of Object) From {c + 1}
                For g As Integer = 0 To ngird - 1
                    Dim xc As Double = If(ngird = 2, If(g = 0, -offset, offset), 0)
                    Dim px(32), py(32) As Double
                    For k As Integer = 0 To 3
                        px(k) = -topl / 2 + tfw * (k / 4.0 - If(k < 2, 0.5, 0.25)) + u : py(k) = webd
                        px(k + 4) = px(k) + topl : py(k + 4) = webd
                    Next
                    For k As Integer = 0 To 8
                        Dim t As Double = k / 8.0
                        px(8 + k) = -topl / 2 + (topl - botfl) / 2 * t + u * (1 - t) : py(8 + k) = webd * (1 - t)
                        px(16 + k) = -botfl / 2 + botfl * t : py(16 + k) = 0
                        px(24 + k) = botfl / 2 + (topl - botfl) / 2 * t + u * t : py(24 + k) = webd * t
                    Next
                    For k As Integer = 0 To 32
                        row.Add(px(k) + xc) : row.Add(py(k))
                    Next
                Next
                Line(f, row.ToArray())
            Next
        Next
    End Sub

    ' ---- output: comma-separated lines ended by CR LF, numbers in invariant form ----
    Function Open(dir As String, name As String) As StreamWriter
        Dim f As New StreamWriter(Path.Combine(dir, name), False)
        f.NewLine = vbCrLf
        Return f
    End Function

    Sub Line(f As StreamWriter, ParamArray v() As Object)
        Dim parts(v.Length - 1) As String
        For k As Integer = 0 To v.Length - 1
            If TypeOf v(k) Is Double Then parts(k) = CDbl(v(k)).ToString("G7", CultureInfo.InvariantCulture) Else parts(k) = CStr(v(k))
        Next
        f.WriteLine(String.Join(", ", parts))
    End Sub
End Module
