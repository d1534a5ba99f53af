''' <summary>
''' Shared point helpers. Angles are in degrees. Point3D is a class, so these helpers change the
''' caller's objects and arrays in place.
''' </summary>
Public Class Math3D

    Public Shared Function RotateX(ByVal point3D As Point3D, ByVal degrees As Double) As Point3D
        Dim radians As Double
        Dim x As Double
        Dim y As Double
        Dim z As Double

        ' Degrees to radians: 90 becomes pi/2. Results carry rounding, e.g. RotateX((0,1,0), 90)
        ' gives about (0, 6E-17, -1).
        radians = (Math.PI * degrees) / 180.0
        x = point3D.X
        y = (point3D.Y * Math.Cos(radians)) + (point3D.Z * Math.Sin(radians))
        z = (point3D.Y * -Math.Sin(radians)) + (point3D.Z * Math.Cos(radians))
        Return New Point3D(x, y, z)

    End Function

    Public Shared Function RotateY(ByVal point3D As Point3D, ByVal degrees As Double) As Point3D
        Dim radians As Double
        Dim x As Double
        Dim y As Double
        Dim z As Double

        radians = (Math.PI * degrees) / 180.0
        ' Example: RotateY((1,0,0), 90) gives about (0, 0, -1).
        x = (point3D.X * Math.Cos(radians)) + (point3D.Z * Math.Sin(radians))
        y = point3D.Y
        z = (point3D.X * -Math.Sin(radians)) + (point3D.Z * Math.Cos(radians))
        Return New Point3D(x, y, z)

    End Function

    Public Shared Function RotateZ(ByVal point3D As Point3D, ByVal degrees As Double) As Point3D
        Dim radians As Double
        Dim x As Double
        Dim y As Double
        Dim z As Double

        radians = (Math.PI * degrees) / 180.0
        ' Example: RotateZ((1,0,0), 90) gives about (0, -1, 0).
        x = (point3D.X * Math.Cos(radians)) + (point3D.Y * Math.Sin(radians))
        y = (point3D.X * -Math.Sin(radians)) + (point3D.Y * Math.Cos(radians))
        z = point3D.Z
        Return New Point3D(x, y, z)

    End Function

    ''' <summary>
    ''' Shifts by newOrigin minus oldOrigin. With old (0,0,0) and new (1,2,3), (5,5,5) becomes
    ''' (6,7,8). The passed point itself is changed and returned.
    ''' </summary>
    Public Shared Function Translate(ByVal point3D As Point3D, ByVal oldOrigin As Point3D, ByVal newOrigin As Point3D) As Point3D
        Dim walkVector As Point3D = New Point3D(newOrigin.X - oldOrigin.X, newOrigin.Y - oldOrigin.Y, newOrigin.Z - oldOrigin.Z)
        point3D.X += walkVector.X
        point3D.Y += walkVector.Y
        point3D.Z += walkVector.Z

        Return point3D

    End Function

    ''' <summary>
    ''' Each array slot is replaced with a new point, and the same array is returned. A null array
    ''' throws.
    ''' </summary>
    Public Shared Function RotateX(ByVal points3D As Point3D(), ByVal degrees As Double) As Point3D()

        For i As Integer = 0 To points3D.Length - 1
            points3D(i) = RotateX(points3D(i), degrees)
        Next

        Return points3D

    End Function

    Public Shared Function RotateY(ByVal points3D As Point3D(), ByVal degrees As Double) As Point3D()

        For i As Integer = 0 To points3D.Length - 1
            points3D(i) = RotateY(points3D(i), degrees)
        Next

        Return points3D

    End Function

    Public Shared Function RotateZ(ByVal points3D As Point3D(), ByVal degrees As Double) As Point3D()

        For i As Integer = 0 To points3D.Length - 1
            points3D(i) = RotateZ(points3D(i), degrees)
        Next

        Return points3D

    End Function

    ''' <summary>
    ''' Points are shifted in place. A Point3D object that appears twice in the array is shifted
    ''' twice.
    ''' </summary>
    Public Shared Function Translate(ByVal points3D As Point3D(), ByVal oldOrigin As Point3D, ByVal newOrigin As Point3D) As Point3D()

        For i As Integer = 0 To points3D.Length - 1
            points3D(i) = Translate(points3D(i), oldOrigin, newOrigin)
        Next

        Return points3D

    End Function

    Public Class Point3D

        Public X As Double
        Public Y As Double
        Public Z As Double

        ''' <summary>
        ''' The Integer and Single overloads widen to the Double fields.
        ''' </summary>
        Public Sub New(ByVal x As Integer, ByVal y As Integer, ByVal z As Integer)
            Me.X = x
            Me.Y = y
            Me.Z = z
        End Sub

        Public Sub New(ByVal x As Single, ByVal y As Single, ByVal z As Single)
            Me.X = x
            Me.Y = y
            Me.Z = z
        End Sub

        Public Sub New(ByVal x As Double, ByVal y As Double, ByVal z As Double)
            Me.X = x
            Me.Y = y
            Me.Z = z
        End Sub

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Each coordinate is formatted with the current culture.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return "(" + X.ToString() + ", " + Y.ToString() + ", " + Z.ToString() + ")"
        End Function

    End Class

    Public Class Camera

        Public Position As New Point3D

    End Class

End Class
