' Stand-in for the VB6 compatibility library (Microsoft.VisualBasic.Compatibility.VB6.Support),
' which is not to be had here: only the four pixel/twip conversions PeldeRel calls, as VB6.X or,
' with the namespace imported, unqualified. A twip is 1/1440 inch, so a pixel is 1440/DPI twips.
Imports System.Drawing

Namespace Microsoft.VisualBasic.Compatibility.VB6

    <Microsoft.VisualBasic.HideModuleName()>
    Public Module Support

        Private mTwipsPerPixelX As Double
        Private mTwipsPerPixelY As Double

        ' Reads the screen resolution once; without a display the usual 96 DPI (15 twips) is taken.
        Private Sub LeggiRisoluzione()
            If mTwipsPerPixelX > 0 Then Exit Sub
            mTwipsPerPixelX = 15 : mTwipsPerPixelY = 15
            Try
                Using g As Graphics = Graphics.FromHwnd(IntPtr.Zero)
                    If g.DpiX > 0 Then mTwipsPerPixelX = 1440 / g.DpiX
                    If g.DpiY > 0 Then mTwipsPerPixelY = 1440 / g.DpiY
                End Using
            Catch ex As Exception
            End Try
        End Sub

        Public Function PixelsToTwipsX(ByVal X As Double) As Double
            LeggiRisoluzione()
            Return X * mTwipsPerPixelX
        End Function

        Public Function PixelsToTwipsY(ByVal Y As Double) As Double
            LeggiRisoluzione()
            Return Y * mTwipsPerPixelY
        End Function

        Public Function TwipsToPixelsX(ByVal X As Double) As Double
            LeggiRisoluzione()
            Return X / mTwipsPerPixelX
        End Function

        Public Function TwipsToPixelsY(ByVal Y As Double) As Double
            LeggiRisoluzione()
            Return Y / mTwipsPerPixelY
        End Function

    End Module

End Namespace
