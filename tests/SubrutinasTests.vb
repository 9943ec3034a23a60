' The three spectrum routines, called through the default instance as the forms call them.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class SubrutinasTests

    Private Shared Sub Iguales(ByVal esperado() As Double, ByVal lista As ArrayList, Optional ByVal decimales As Integer = 4)
        Assert.Equal(esperado.Length, lista.Count)
        For i As Integer = 0 To esperado.Length - 1
            Assert.Equal(esperado(i), CDbl(lista(i)), decimales)
        Next
    End Sub

    <Fact>
    Public Sub Tipo1_PeriodListAndSegments()
        Dim t As New ArrayList, a As New ArrayList
        MyProject.Forms.subrutinas_900.Espectro_tipo_1(1, 1, 0.1, 0.4, 0.25, 0.5, 1, 1.0, 0.1, 1, t, a)
        ' ta = 0.25 falls between grid points and is inserted; tb and tmax land on the grid.
        Iguales({0, 0.1, 0.2, 0.25, 0.3, 0.4, 0.5, 0.6, 0.7, 0.8, 0.9, 1.0}, t)
        ' Ramp from ao to c, plateau, then c·(tb/t)^r, all times 9.81.
        Assert.Equal(0.981, CDbl(a(0)), 4)
        Assert.Equal(0.22 * 9.81, CDbl(a(1)), 4)
        Assert.Equal(3.924, CDbl(a(6)), 4)
        Assert.Equal(0.4 * 0.5 / 0.7 * 9.81, CDbl(a(8)), 4)
        Assert.Equal(1.962, CDbl(a(11)), 4)
        ' A step below the two-decimal rounding still ends, on a 0.01 grid.
        Dim rutinas = MyProject.Forms.subrutinas_900
        t.Clear() : a.Clear()
        Assert.True(Threading.Tasks.Task.Run(Sub() rutinas.Espectro_tipo_1(1, 1, 0.1, 0.4, 0.25, 0.5, 1, 0.05, 0.001, 1, t, a)).Wait(5000))
        Iguales({0, 0.01, 0.02, 0.03, 0.04, 0.05}, t)
    End Sub

    <Fact>
    Public Sub Tipo1_ReductionClampAndZeroTa()
        Dim t As New ArrayList, a As New ArrayList
        ' q = 4 divides the plateau by 4; the ramp divisor grows from 1 at t = 0.
        MyProject.Forms.subrutinas_900.Espectro_tipo_1(4, 1, 0.1, 0.4, 0.25, 0.5, 1, 0.75, 0.25, 1.5, t, a)
        Iguales({1.4715, 1.4715, 1.4715, 0.981}, a)
        ' q·firreg = 0.8 is clamped to 1, so the regular elastic value stays.
        t.Clear() : a.Clear()
        MyProject.Forms.subrutinas_900.Espectro_tipo_1(1, 0.8, 0.1, 0.4, 0.25, 0.5, 1, 1.0, 0.5, 1, t, a)
        Iguales({0, 0.25, 0.5, 1.0}, t)
        Iguales({0.981, 3.924, 3.924, 1.962}, a)
        ' ta = 0 starts on the plateau c/(q·firreg).
        t.Clear() : a.Clear()
        MyProject.Forms.subrutinas_900.Espectro_tipo_1(2, 1, 0.36, 0.36, 0, 0.6, 0.5, 1.2, 0.6, 1, t, a)
        Iguales({0, 0.6, 1.2}, t)
        Iguales({0.18 * 9.81, 0.18 * 9.81, 0.18 * 9.81 * Math.Sqrt(0.5)}, a)
    End Sub

    <Fact>
    Public Sub Tipo2_ElasticSegments()
        Dim t As New ArrayList, a As New ArrayList
        MyProject.Forms.subrutinas_900.Espectro_tipo_2(1, 1, 2, 1, 0.05, 0, "elastico", 1, 100, 250, 0.1, 0.5, 1.0, 0.5, 1, 2.0, 0.5, 1, t, a)
        Iguales({0, 0.1, 0.5, 1.0, 1.5, 2.0}, t)
        ' Scaled by 0.01: ao, plateau c, c·(tb/t)^r up to tc, then the (tc/t)^2 decay.
        Iguales({1.0, 2.5, 2.5, 1.76777, 0.785674, 0.441942}, a)
    End Sub

    <Fact>
    Public Sub Tipo2_ReducedDampingAcdAndQ()
        Dim t As New ArrayList, a As New ArrayList
        ' Reduced: eta goes from ro + 1 at t = 0 to ro.
        MyProject.Forms.subrutinas_900.Espectro_tipo_2(1, 1, 2, 1, 0.05, 0, "diseno", 1, 100, 250, 0.1, 0.5, 1.0, 0.5, 1, 2.0, 0.5, 1, t, a)
        Assert.Equal(1.0 / 3.0, CDbl(a(0)), 4)
        Assert.Equal(1.25, CDbl(a(2)), 4)
        ' 10 % damping: (0.05/0.10)^0.45 on the plateau, a smaller exponent past tc.
        t.Clear() : a.Clear()
        MyProject.Forms.subrutinas_900.Espectro_tipo_2(1, 1, 2, 1, 0.1, 0, "elastico", 1, 100, 250, 0.1, 0.5, 1.0, 0.5, 1, 2.0, 0.5, 1, t, a)
        Assert.Equal(1.830107, CDbl(a(2)), 4)
        Assert.Equal(0.378123, CDbl(a(5)), 4)
        ' Acd factor peaks at 1.3 when t = ts/2.
        t.Clear() : a.Clear()
        MyProject.Forms.subrutinas_900.Espectro_tipo_2(1, 1, 2, 1, 0.05, 1, "elastico", 1, 100, 250, 0.1, 0.5, 1.0, 0.5, 1, 2.0, 0.5, 1, t, a)
        Assert.Equal(3.25, CDbl(a(2)), 4)
        Assert.Equal(0.8 + 1.0 / 7.0, CDbl(a(0)), 4)
        ' Q grows with t/tb up to tb.
        t.Clear() : a.Clear()
        MyProject.Forms.subrutinas_900.Espectro_tipo_2(3, 1, 2, 1, 0.05, 0, "elastico", 1, 100, 250, 0.1, 0.5, 1.0, 0.5, 1, 2.0, 0.5, 1, t, a)
        Assert.Equal(2.5 / 1.4, CDbl(a(1)), 4)
        Assert.Equal(2.5 / 3.0, CDbl(a(2)), 4)
    End Sub

    <Fact>
    Public Sub Tipo3_ElasticAndReduced()
        Dim t As New ArrayList, a As New ArrayList
        MyProject.Forms.subrutinas_900.Espectro_tipo_3(1, 1, 1, 0, 0.05, 0, "elastico", 0.1, 0.4, 0.2, 0.5, 1, 1.0, 0.25, 1, t, a)
        Iguales({0, 0.2, 0.25, 0.5, 0.75, 1.0}, t)
        ' Past tb the decay is (tb/t)^2.
        Iguales({0.981, 3.924, 3.924, 3.924, 0.4 * (0.5 / 0.75) ^ 2 * 9.81, 0.981}, a)
        ' Reduced: k1·q_1 with q_1 = 2 from q = 3, plus 0.5 at t = 0.
        t.Clear() : a.Clear()
        MyProject.Forms.subrutinas_900.Espectro_tipo_3(3, 1, 1, 0, 0.05, 0, "diseno", 0.1, 0.4, 0.2, 0.5, 1, 1.0, 0.25, 1, t, a)
        Assert.Equal(0.981 / 2.5, CDbl(a(0)), 4)
        Assert.Equal(3.924 / 3.0 / 2.0, CDbl(a(3)), 4)
        ' q below 3 gives q_1 = 1.75; firreg 0.8 applies after the clamp.
        t.Clear() : a.Clear()
        MyProject.Forms.subrutinas_900.Espectro_tipo_3(1, 0.8, 1, 0, 0.05, 0, "diseno", 0.1, 0.4, 0.2, 0.5, 1, 1.0, 0.25, 1, t, a)
        Assert.Equal(3.924 / 0.8 / 1.75, CDbl(a(3)), 4)
    End Sub

    <Fact>
    Public Sub Tipo3_DampingBands()
        Dim t As New ArrayList, a As New ArrayList
        ' ts = 0.4: 0.5^0.4 held from ta to 2.5·tb.
        MyProject.Forms.subrutinas_900.Espectro_tipo_3(1, 1, 1, 1, 0.1, 0.4, "elastico", 0.1, 0.4, 0.2, 0.5, 1, 1.0, 0.25, 1, t, a)
        Assert.Equal(0.981, CDbl(a(0)), 4)
        Assert.Equal(2.973836, CDbl(a(3)), 4)
        ' ts = 1.2: past tb the correction returns toward 1 with exponent 0.3.
        t.Clear() : a.Clear()
        MyProject.Forms.subrutinas_900.Espectro_tipo_3(1, 1, 1, 1, 0.1, 1.2, "elastico", 0.1, 0.4, 0.2, 0.5, 1, 1.0, 0.25, 1, t, a)
        Assert.Equal(0.767486, CDbl(a(5)), 4)
    End Sub

End Class
