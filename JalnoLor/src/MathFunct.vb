Option Strict Off
Option Explicit On
Module MathFunct

    Public Sub FindTranslationFromRotation(ByVal InAngle As Integer, ByVal x As Single, ByVal y As Single, ByRef Transx As Single, ByRef transy As Single)
        'atan is the inverse tan function, in excel it's Arctan I think
        '  CORRECTION: atan2(a, b) is the same as atan(A/B)
        'whereas atan(x) is atan2(x, 1)
        'some computing languages, including Excel, don't have atan2
        'atan(x) = atan2(x, 1).
        'atan2(A, B) = iif(B>0,atan(A/B),iif(B<0,atan(A/B)+PI,PI/2-ATAN(SGN(A))))
        'degrees to radians multiply by PI / 180

        Dim mouseoffset, alpha, beta As Single, hyp, opposite As Double
        ' Base angle of the isosceles triangle made by origin, point and rotated point; 60 gives
        ' 60.
        mouseoffset = (180 - InAngle) / 2
        hyp = System.Math.Sqrt(x * x + y * y)
        alpha = InAngle / 2
        alpha = alpha * 3.141592653589793 / 180 ' convert to radians for function
        opposite = System.Math.Sin(CDbl(alpha))
        ' Chord length 2 * hyp * sin(InAngle / 2) is how far the point moves; angle 60 at (3, 4)
        ' gives 2 * 5 * 0.5 = 5.
        opposite = opposite * 2 * hyp
        'opposite is alpha, hyp is known
        beta = System.Math.Atan(x / y)
        beta = beta / 3.141592653589793 * 180    ' convert to degrees

        ' Direction of the chord in degrees, turned back to radians for Cos and Sin.
        beta = 90 + beta - (mouseoffset)

        beta = beta * 3.141592653589793 / 180
        'in excel is ((90-ATAN(((400-X)/Y)/PI*180)-(((180-AlphaValue)/2)))*PI()/180))
        Transx = System.Math.Cos(CDbl(beta)) * opposite
        transy = System.Math.Sin(CDbl(beta)) * opposite
    End Sub

End Module
