''' <summary>
''' Builds seismic design spectra as paired lists of periods and spectral accelerations, using three
''' different piecewise formulations. Each public method first lays a period grid from zero up to
''' tmax, with a step of at least 0.01, and splices in the corner periods and tmax so the curve's
''' breakpoints appear exactly. It then walks that grid and evaluates one branch per point. Results
''' are appended to the caller's vect and veca lists, which must already exist; they are never
''' cleared, so repeated calls accumulate. The methods share no state and can be called in any
''' order, and the Load handler does no work.
''' </summary>
Public Class subrutinas_900

    Private Sub Subrutinas_900_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    'Espectro CFE-DCG-06-002-1993
    Public Sub Espectro_tipo_1(ByVal q As Double, ByVal firreg As Double, ByVal ao As Double, ByVal c As Double, ByVal ta As Double, ByVal tb As Double, ByVal r As Double, ByVal tmax As Double, ByVal deltat As Double, ByVal factor As Double, ByRef vect As ArrayList, ByRef veca As ArrayList)

        ' Each grid point falls into one of three branches: up to ta the ordinate ramps linearly
        ' from ao to c, between ta and tb it stays at c, and beyond tb it decays as (tb/t)^r. Each
        ' value is then divided by the reduction cq, multiplied by factor, and scaled by 9.81.
        Dim i As Integer
        Dim tlist As New ArrayList
        Dim t As Double = 0.0
        ' xta, xtb and xtmax record whether a corner period has already entered the grid, either
        ' as an exact grid point or spliced in, so that each corner is added at most once.
        Dim xta As Integer = 0
        Dim xtb As Integer = 0
        Dim xtmax As Integer = 0
        Dim cq As Double
        Dim spa As Double


        Do While (t <= tmax)
            ' An exact hit marks the corner as present, so the t > corner tests below will not add
            ' it a second time.
            If t = ta Then
                xta = 1
            ElseIf t = tb Then
                xtb = 1
            ElseIf t = tmax Then
                xtmax = 1
            Else
            End If
            ' Example: with ta=0.15 and deltat=0.1 the grid is 0 and 0.1, then at t=0.2 the
            ' unflagged ta is inserted first, giving 0, 0.1, 0.15, 0.2.
            If t > ta Then
                If xta = 1 Then
                Else
                    tlist.Add(ta)
                    xta = 1
                End If
            Else
            End If
            If t > tb Then
                If xtb = 1 Then
                Else
                    tlist.Add(tb)
                    xtb = 1
                End If
            Else
            End If
            ' The grid point goes in after any corner it has just passed, so the list stays
            ' ascending as long as ta <= tb. Corners above tmax never enter the grid.
            tlist.Add(t)
            ' Rounding to two decimals stops repeated additions from drifting, so grid points can
            ' equal ta, tb or tmax exactly. A step below 0.01 would not advance t past the
            ' rounding, so the grid step is at least 0.01.
            t = Math.Round(t + Math.Max(deltat, 0.01), 2)
        Loop

        ' The loop only exits with t beyond tmax, so tmax is appended as the last point unless it
        ' was hit exactly. Example: tmax=1.05 with step 0.1 ends the grid at 1.0, then appends
        ' 1.05.
        If t > tmax Then
            If xtmax = 1 Then
            Else
                tlist.Add(tmax)
                xtmax = 1
            End If
        Else
        End If

        ' Each grid point yields exactly one vect/veca pair, so the two lists stay equal in length
        ' and aligned by index.
        For i = 1 To tlist.Count
            t = CDbl(tlist(i - 1))
            If t <= ta Then
                ' When ta is zero only t=0 reaches this branch, and the plateau values are used so
                ' that t/ta is never evaluated.
                If ta = 0.0 Then
                    cq = q * firreg
                Else
                    ' Example: q=4, firreg=1, ta=0.2 and t=0.1 give cq = 1 + 3*0.5 = 2.5.
                    cq = (1.0 + (q - 1.0) * (t / ta)) * firreg
                End If
                ' Raising cq to 1 means dividing by it can never increase the ordinate.
                If cq < 1.0 Then
                    cq = 1.00
                Else
                    'NADA
                End If
                If ta = 0.0 Then
                    spa = c * (1.0 / cq) * factor
                Else
                    ' Continuing the example with ao=0.1 and c=0.4: 0.1 + 0.3*0.5 = 0.25, divided
                    ' by 2.5 gives 0.1, which becomes 0.981 after the 9.81 scaling when factor is
                    ' 1.
                    spa = (ao + (c - ao) * (t / ta)) * (1.0 / cq) * factor
                End If
                ' The ordinate is treated as a fraction of gravity and converted with 9.81.
                spa = spa * 9.81
                vect.Add(t)
                veca.Add(spa)
            Else
                If t <= tb Then
                    cq = q * firreg
                    If cq < 1.0 Then
                        cq = 1.00
                    Else
                        'NADA
                    End If
                    spa = c * (1.0 / cq) * factor
                    spa = spa * 9.81
                    vect.Add(t)
                    veca.Add(spa)
                Else
                    ' Example: c=0.4, tb=0.6, r=0.5 and t=2.4 give 0.4*(0.25^0.5) = 0.2 before the
                    ' reduction and scaling.
                    cq = q * firreg
                    If cq < 1.0 Then
                        cq = 1.00
                    Else
                        'NADA
                    End If
                    spa = c * ((tb / t) ^ r) * (1.0 / cq) * factor
                    spa = spa * 9.81
                    vect.Add(t)
                    veca.Add(spa)
                End If
            End If
        Next
    End Sub
    'Espectro NTC 2004
    Public Sub Espectro_tipo_2(ByVal q As Double, ByVal firreg As Double, ByVal ro As Double, ByVal fredun As Double, ByVal amort As Double, ByVal acdcheck As Integer, ByVal espectro As String, ByVal ts As Double, ByVal ao As Double, ByVal c As Double, ByVal ta As Double, ByVal tb As Double, ByVal tc As Double, ByVal r As Double, ByVal k As Double, ByVal tmax As Double, ByVal deltat As Double, ByVal factor As Double, ByRef vect As ArrayList, ByRef veca As ArrayList)

        ' The grid and per-point loop match Espectro_tipo_1, with a third corner tc and four
        ' branches: up to ta, up to tb, up to tc, and beyond. The ordinate is also divided by eta
        ' and fredun and multiplied by factoracd, and it is scaled by 0.01 instead of 9.81.
        Dim i As Integer
        Dim tlist As New ArrayList
        Dim t As Double = 0.0
        Dim xta As Integer = 0
        Dim xtb As Integer = 0
        Dim xtc As Integer = 0
        Dim xtmax As Integer = 0
        Dim cq As Double
        Dim aeje As Double
        Dim eta As Double
        Dim tstc, factoracd As Double
        Dim eta_i As Double
        Dim spa As Double

        Do While (t <= tmax)
            If t = ta Then
                xta = 1
            ElseIf t = tb Then
                xtb = 1
            ElseIf t = tc Then
                xtc = 1
            ElseIf t = tmax Then
                xtmax = 1
            Else
            End If

            If t > ta Then
                If xta = 1 Then
                Else
                    tlist.Add(ta)
                    xta = 1
                End If
            Else
            End If
            If t > tb Then
                If xtb = 1 Then
                Else
                    tlist.Add(tb)
                    xtb = 1
                End If
            Else
            End If
            ' When one step passes several corners, they are spliced in test order (ta, tb, then
            ' tc), so the list is ascending only if ta <= tb <= tc.
            If t > tc Then
                If xtc = 1 Then
                Else
                    tlist.Add(tc)
                    xtc = 1
                End If
            Else
            End If

            tlist.Add(t)

            t = Math.Round(t + Math.Max(deltat, 0.01), 2)
        Loop

        If t > tmax Then
            If xtmax = 1 Then
            Else
                tlist.Add(tmax)
                xtmax = 1
            End If
        Else
        End If

        For i = 1 To tlist.Count
            t = CDbl(tlist(i - 1))
            If t <= ta Then
                ' eta_i is 1 when amort is 0.05; for example, amort=0.1 gives 0.5^0.45, about
                ' 0.732.
                eta_i = (0.05 / amort) ^ 0.45
                ' An acdcheck of 0 turns factoracd off. Otherwise factoracd peaks at 1.3 when t =
                ' ts/2 and tends toward 0.8 as t moves away from that point.
                If acdcheck = 0 Then
                    factoracd = 1.0
                Else
                    factoracd = 0.8 + 1.0 / (2.0 + 5.0 * Math.Abs(2.0 * (t / ts) - 1.0) ^ 5.0)
                End If

                ' Both the first and second branches use t/tb here, not t/ta. So cq keeps rising
                ' past ta and reaches (1+(q-1)*sqrt(eta_i/k))*firreg at tb.
                cq = (1.0 + (q - 1.0) * Math.Sqrt(eta_i / k) * (t / tb)) * firreg

                If cq < 1.0 Then
                    cq = 1.00
                Else
                    'NADA
                End If
                ' Any espectro value other than "elastico" takes the ro-based eta.
                If espectro = "elastico" Then
                    eta = 1.0
                Else
                    ' eta falls from ro+1 at t=0 to ro at ta, which matches the value used by the
                    ' next branch.
                    eta = ro + 1.0 - (Math.Sqrt(t / ta))
                End If
                ' The ordinate ramps from ao at t=0 to c*eta_i at ta.
                spa = (ao + (c * eta_i - ao) * (t / ta)) * (1.0 / cq) * (1.0 / eta) * (1.0 / fredun) * factoracd * factor
                spa = spa * 0.01
                vect.Add(t)
                veca.Add(spa)
            Else
                If t <= tb Then
                    eta_i = (0.05 / amort) ^ 0.45
                    If acdcheck = 0 Then
                        factoracd = 1.0
                    Else
                        factoracd = 0.8 + 1.0 / (2.0 + 5.0 * Math.Abs(2.0 * (t / ts) - 1.0) ^ 5.0)
                    End If

                    cq = (1.0 + (q - 1.0) * Math.Sqrt(eta_i / k) * (t / tb)) * firreg

                    If cq < 1.0 Then
                        cq = 1.00
                    Else
                        'NADA
                    End If
                    If espectro = "elastico" Then
                        eta = 1.0
                    Else
                        eta = ro
                    End If

                    spa = (c * eta_i) * (1.0 / cq) * (1.0 / eta) * (1.0 / fredun) * factoracd * factor
                    spa = spa * 0.01
                    vect.Add(t)
                    veca.Add(spa)
                Else
                    If t <= tc Then
                        eta_i = (0.05 / amort) ^ 0.45
                        If acdcheck = 0 Then
                            factoracd = 1.0
                        Else
                            factoracd = 0.8 + 1.0 / (2.0 + 5.0 * Math.Abs(2.0 * (t / ts) - 1.0) ^ 5.0)
                        End If

                        ' aeje equals 1 at t=tb and tends toward k as t grows. Example: k=0.5,
                        ' tb=1 and t=2 give 0.5 + 0.5*0.25 = 0.625.
                        aeje = (k + (1.0 - k) * (tb / t) ^ 2.0)
                        ' Because aeje is 1 at tb, cq continues from the value the previous branch
                        ' reached there.
                        cq = (1.0 + (q - 1.0) * Math.Sqrt((eta_i * aeje) / k)) * firreg

                        If cq < 1.0 Then
                            cq = 1.00
                        Else
                            'NADA
                        End If
                        If espectro = "elastico" Then
                            eta = 1.0
                        Else
                            eta = ro
                        End If

                        spa = (c * eta_i * ((tb / t) ^ r)) * (1.0 / cq) * (1.0 / eta) * (1.0 / fredun) * factoracd * factor
                        spa = spa * 0.01
                        vect.Add(t)
                        veca.Add(spa)
                    Else
                        ' Scaling the exponent by tc/t moves eta_i back toward 1 as t grows.
                        ' Example: amort=0.1, tc=2 and t=4 give 0.5^0.225, about 0.856.
                        eta_i = (0.05 / amort) ^ (0.45 * (tc / t))
                        If acdcheck = 0 Then
                            factoracd = 1.0
                        Else
                            factoracd = 0.8 + 1.0 / (2.0 + 5.0 * Math.Abs(2.0 * (t / ts) - 1.0) ^ 5.0)
                        End If

                        aeje = (k + (1.0 - k) * (tb / t) ^ 2.0)
                        cq = (1.0 + (q - 1.0) * Math.Sqrt((eta_i * aeje) / k)) * firreg

                        If cq < 1.0 Then
                            cq = 1.00
                        Else
                            'NADA
                        End If
                        If espectro = "elastico" Then
                            eta = 1.0
                        Else
                            eta = ro
                        End If

                        ' tstc is 1 at t=tc, so this branch starts from c*eta_i*(tb/tc)^r,
                        ' matching the previous branch. Beyond tc it falls off as (tc/t)^2
                        ' weighted by tstc.
                        tstc = (k + (1.0 - k) * (tc / t) ^ 2.0)
                        spa = (c * eta_i * ((tb / tc) ^ r) * tstc * (tc / t) ^ 2.0) * (1.0 / cq) * (1.0 / eta) * (1.0 / fredun) * factoracd * factor
                        spa = spa * 0.01
                        vect.Add(t)
                        veca.Add(spa)
                    End If
                End If
            End If
        Next
    End Sub
    'Espectro CFE-DCG-06-002-2012
    Public Sub Espectro_tipo_3(ByVal q As Double, ByVal firreg As Double, ByVal k1 As Double, ByVal amortcheck As Integer, ByVal amort As Double, ByVal ts As Double, ByVal espectro As String, ByVal ao As Double, ByVal c As Double, ByVal ta As Double, ByVal tb As Double, ByVal k As Double, ByVal tmax As Double, ByVal deltat As Double, ByVal factor As Double, ByRef vect As ArrayList, ByRef veca As ArrayList)

        ' The grid matches Espectro_tipo_1 with corners ta and tb. Each point first gets a
        ' factorcut, then one of three branches with an exponent-2 decay beyond tb; non-elastic
        ' eta is built from k1, q_1 and lambda_1, and the result is scaled by 9.81.
        Dim i As Integer
        Dim tlist As New ArrayList
        Dim t As Double = 0.0
        Dim xta As Integer = 0
        Dim xtb As Integer = 0
        Dim xtmax As Integer = 0
        '//////////////Espectros //////////////
        Dim xlambda_1, eta_1, beta_1, cq_1, aeje_1, q_1 As Double
        Dim eta, spa, lambda_1, factorcut As Double

        Do While (t <= tmax)
            If t = ta Then
                xta = 1
            ElseIf t = tb Then
                xtb = 1
            ElseIf t = tmax Then
                xtmax = 1
            Else
            End If
            If t > ta Then
                If xta = 1 Then
                Else
                    tlist.Add(ta)
                    xta = 1
                End If
            Else
            End If
            If t > tb Then
                If xtb = 1 Then
                Else
                    tlist.Add(tb)
                    xtb = 1
                End If
            Else
            End If
            tlist.Add(t)
            t = Math.Round(t + Math.Max(deltat, 0.01), 2)
        Loop

        If t > tmax Then
            If xtmax = 1 Then
            Else
                tlist.Add(tmax)
                xtmax = 1
            End If
        Else
        End If

        For i = 1 To tlist.Count
            t = CDbl(tlist(i - 1))
            ' Any amortcheck other than 1 leaves factorcut at 1. Otherwise ts selects, from a
            ' fixed table with upper-inclusive bands (ts=1.0 falls in the second), the exponent
            ' xlambda_1, the exponent eta_1 and the tb multiplier beta_1 used below. Because ts
            ' does not change, the lookup gives the same row at every point.
            If (amortcheck = 1) Then
                'AMORTIGUAMIENTO
                If (ts <= 0.5) Then
                    xlambda_1 = 0.4
                    eta_1 = 0.8
                    beta_1 = 2.5
                ElseIf (ts <= 1.0) Then
                    xlambda_1 = 0.45
                    eta_1 = 0.2
                    beta_1 = 1.0
                ElseIf (ts <= 1.5) Then
                    xlambda_1 = 0.45
                    eta_1 = 0.3
                    beta_1 = 1.0
                ElseIf (ts <= 2.0) Then
                    xlambda_1 = 0.5
                    eta_1 = 1.2
                    beta_1 = 1.0
                ElseIf (ts <= 2.5) Then
                    xlambda_1 = 0.5
                    eta_1 = 1.8
                    beta_1 = 1.0
                ElseIf (ts <= 3.0) Then
                    xlambda_1 = 0.55
                    eta_1 = 3.0
                    beta_1 = 1.0
                Else
                    xlambda_1 = 0.5
                    eta_1 = 4.0
                    beta_1 = 1.0
                End If
                ' factorcut moves from 1 at t=0 to (0.05/amort)^xlambda_1 at ta, holds that value
                ' up to beta_1*tb, then returns toward 1 as (beta_1*tb/t)^eta_1 shrinks. Example:
                ' amort=0.1 with ts=0.4 gives 0.5^0.4, about 0.758, on the plateau.
                If (t <= ta) Then
                    factorcut = 1.0 - (1.0 - (((0.05 / amort) ^ (xlambda_1)))) * (t / ta)
                ElseIf (t <= (beta_1 * tb)) Then
                    factorcut = (0.05 / amort) ^ (xlambda_1)
                Else
                    factorcut = 1.0 + ((((0.05 / amort) ^ (xlambda_1)) - 1.0) * ((beta_1 * tb / t) ^ eta_1))
                End If
            Else
                factorcut = 1.0
            End If

'//////////////Seudo Espectro////////////////////////////////////////
            If (t <= ta) Then
                ' Unlike the other two methods, the floor of 1 is applied before multiplying by
                ' firreg, so a firreg below 1 can leave cq_1 under 1.
                cq_1 = 1.0 + (q - 1.0) * Math.Sqrt(factorcut / k) * (t / ta)

                If cq_1 < 1.0 Then
                    cq_1 = 1.0
                Else
                    'NADA
                End If
                cq_1 = cq_1 * firreg

                ' q_1 is 2.0 when q is at least 3, otherwise 1.75; a non-elastic eta is k1*q_1 +
                ' lambda_1.
                If (q >= 3.0) Then
                    q_1 = 2.0
                Else
                    q_1 = 1.75
                End If
                'Evaluar el espectro si es elastico o inelastico

                If espectro = "elastico" Then
                    eta = 1.0
                Else
                    ' lambda_1 is 0.5 at t=0 and falls to 0 at ta.
                    lambda_1 = (0.5) * (1.0 - (t / ta) ^ 0.5)
                    If (lambda_1 < 0.0) Then
                        lambda_1 = 0.0
                    Else
                        'NADA
                    End If
                    eta = (k1 * q_1 + lambda_1)
                End If

                spa = (ao + (factorcut * c - ao) * (t / ta)) * (1.0 / cq_1) * (1.0 / eta) * factor 'm/s2
                ' The ordinate is scaled by 9.81, as in Espectro_tipo_1.
                spa = spa * 9.81
                vect.Add(t)
                veca.Add(spa)

            ElseIf (t <= tb) Then
                cq_1 = 1.0 + (q - 1.0) * Math.Sqrt(factorcut / k)
                If cq_1 < 1.0 Then
                    cq_1 = 1.0
                Else
                    'NADA
                End If
                cq_1 = cq_1 * firreg
                If (q >= 3) Then
                    q_1 = 2.0
                Else
                    q_1 = 1.75
                End If

                'Evaluar el espectro si es elastico o inelastico

                If espectro = "elastico" Then
                    eta = 1.0

                Else
                    ' For t beyond a positive ta, sqrt(t/ta) exceeds 1, so lambda_1 is always
                    ' clamped to 0 and eta reduces to k1*q_1.
                    lambda_1 = (0.5) * (1.0 - (t / ta) ^ 0.5)

                    If lambda_1 < 0.0 Then
                        lambda_1 = 0.0
                    Else
                        'NADA
                    End If

                    eta = (k1 * q_1 + lambda_1)
                End If
                spa = (factorcut * c * (1.0 / cq_1) * (1.0 / eta)) * factor 'm/s2
                spa = spa * 9.81
                vect.Add(t)
                veca.Add(spa)
            Else
                ' The decay beyond tb uses a fixed exponent of 2 rather than an r input. Example:
                ' k=0.5, tb=1 and t=2 give aeje_1 = 0.625, so the ordinate becomes
                ' factorcut*c*0.15625 before reduction.
                aeje_1 = (k + (1.0 - k) * (tb / t) ^ 2.0)
                cq_1 = 1.0 + (q - 1.0) * Math.Sqrt(((factorcut * aeje_1) / k))
                If cq_1 < 1.0 Then
                    cq_1 = 1.0
                Else
                    'NADA
                End If
                cq_1 = cq_1 * firreg

                If (q >= 3) Then
                    q_1 = 2.0
                Else
                    q_1 = 1.75
                End If

                'Evaluar el espectro si es elastico o inelastico

                If espectro = "elastico" Then
                    eta = 1.0

                Else
                    lambda_1 = (0.5) * (1.0 - (t / ta) ^ 0.5)

                    If lambda_1 < 0.0 Then
                        lambda_1 = 0.0
                    Else
                        'NADA
                    End If
                    eta = (k1 * q_1 + lambda_1)
                End If
                spa = ((factorcut * c * aeje_1 * ((tb / t) ^ 2.0)) * (1.0 / cq_1) * (1.0 / eta)) * factor 'm/s2
                spa = spa * 9.81
                vect.Add(t)
                veca.Add(spa)
            End If
        Next
    End Sub

End Class
