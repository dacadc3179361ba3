''' <summary>
''' Snaps the entered aspect ratio to the nearest tabulated one, computes ND as dm over thickness,
''' and shows the four coefficients looked up at that ratio and ND, plus their A and B sums.
''' </summary>
Public Class frmTesters
    Dim DRC As New clsDynamicCoefficients
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim AR As Double
        DRC.LoadDynamicCoefficients()
        AR = Double.Parse(txtAR.Text)
        ' The lookups below match AR exactly, so it must first become a tabulated value.
        AR = DRC.GetNearestAR(AR)

        lblOutNearestAR.Text = AR
        ' For example, 20 over 4 gives ND 5.0; non-numeric text makes Double.Parse throw.
        Dim ND As Double = Double.Parse(txtdm.Text) / Double.Parse(txtThickness.Text)
        lblOutND.Text = ND.ToString("n1")
        Dim x As Double
        x = DRC.VF_A.Find(Function(p) p.AR = AR).Coefficient(ND)

        lblOutVFA.Text = x.ToString("N2")
        Dim y As Double, z As Double, t As Double
        y = DRC.VR_A.Find(Function(p) p.AR = AR).Coefficient(ND)
        lblOutVRA.Text = y.ToString("N2")
        z = DRC.VF_B.Find(Function(p) p.AR = AR).Coefficient(ND)
        lblOutVFB.Text = z.ToString("N2")
        t = DRC.VR_B.Find(Function(p) p.AR = AR).Coefficient(ND)
        lblOutVRB.Text = t.ToString("N2")
        lblOutSumA.Text = (y + x).ToString("n2")
        lblOutSumB.Text = (t + z).ToString("n2")

    End Sub
End Class
