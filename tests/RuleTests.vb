''' <summary>The rules the start and the display rest on.</summary>
Public Class RuleTests
    <Fact>
    Sub FillBarSplitsTheBarByDaysUsed()
        Dim f As New frmReg
        ' With 3 of 10 days used, the 624-pixel width splits into 187 used and 437 remaining; 624
        ' * 3 / 10 = 187.2, kept as 187.
        f.FillBar(3, 10)
        Assert.Equal(437, f.TrialPeriodDisplay.Width)
        Assert.Equal(187, f.UsedTrialBar.Width)
        Assert.Equal(New Point(445, 120), f.UsedTrialBar.Location)
        ' Full use gives the whole width to the used bar and hides the remaining part.
        f.FillBar(10, 10)
        Assert.Equal("Your trial has expired!", f.TrialText.Text)
        Assert.Equal(624, f.UsedTrialBar.Width)
        Assert.False(f.TrialPeriodDisplay.Visible)
    End Sub

    <Fact>
    Sub DiffDateCountsDaysAndReadsGarbageAsZero()
        Dim f As New frmReg
        Dim d = Today.AddDays(-4)
        ' Counts whole days from the stored day, month and year up to today.
        Assert.Equal(4L, f.DiffDate(d.Day, d.Month, d.Year))
        ' Blank parts give 0 instead of an error.
        Assert.Equal(0L, f.DiffDate("", "", ""))
    End Sub

    <Fact>
    Sub EncryptIsRepeatableAndDecrypts()
        Dim f As New frmReg
        Assert.Equal(f.Encrypt("12"), f.Encrypt("12"))
        Assert.Equal("12", f.Decrypt(f.Encrypt("12")))
        ' Input that is not hex decrypts to an empty string.
        Assert.Equal("", f.Decrypt("nothex"))
    End Sub

    <Fact>
    Sub FilterItLevels()
        ' Level 0 passes the value through; levels 1, 2 and 3 scale it by 1/2, 1/4 and 1/16.
        Assert.Equal(-0.125, FilterIt(-0.25, 1), 9)
        Assert.Equal(-0.0625, FilterIt(-0.25, 2), 9)
        Assert.Equal(-0.015625, FilterIt(-0.25, 3), 9)
        Assert.Equal(-0.25, FilterIt(-0.25, 0), 9)
    End Sub

    <Fact>
    Sub Math3DRotatesAboutEachAxis()
        ' Angles are in degrees: 90 about X takes +Y to -Z, about Y takes +X to -Z, and about Z
        ' takes +X to -Y.
        Dim x = Math3D.RotateX(New Math3D.Point3D(0, 1, 0), 90)
        Assert.Equal(-1, x.Z, 9) : Assert.Equal(0, x.Y, 9)
        Dim y = Math3D.RotateY(New Math3D.Point3D(1, 0, 0), 90)
        Assert.Equal(-1, y.Z, 9) : Assert.Equal(0, y.X, 9)
        Dim z = Math3D.RotateZ(New Math3D.Point3D(1, 0, 0), 90)
        Assert.Equal(-1, z.Y, 9) : Assert.Equal(0, z.X, 9)
    End Sub

    <Fact>
    Sub CubeIsDrawnAroundTheOriginAndTurns()
        Dim c As New Cube(100)
        Dim flat = c.drawCube(New Point(150, 150))
        Assert.Equal(New Size(300, 300), flat.Size)
        ' Face on, the near face's corner stands at 50 * 300 / 250 = 60 px from the centre.
        Assert.NotEqual(0, flat.GetPixel(150 + 60, 150).A)
        Assert.Equal(0, flat.GetPixel(150, 150).A)
        c.RotateY = 45
        Dim turned = c.drawCube(New Point(150, 150))
        ' After a 45-degree turn the edge leaves the 60-pixel spot, and the drawing now covers the
        ' centre column.
        Assert.Equal(0, turned.GetPixel(150 + 60, 150 + 10).A)
        Assert.NotEqual(0, turned.GetPixel(150, 150 + 10).A)
    End Sub
End Class
