' Stands in for the module Microsoft.VisualBasic.Compatibility.VB6.Support of the VB6
' compatibility library: the Format, list, form, font and twips helpers the program calls.
Namespace Global.Microsoft.VisualBasic.Compatibility.VB6

    Public Module Support

        ''' <summary>
        ''' VB6 Format on top of Strings.Format. An enum (CheckState) gives its number, and a
        ''' numeric string with a style is formatted as a number.
        ''' </summary>
        Public Function Format(ByVal Expression As Object, Optional ByVal Style As String = "") As String
            If TypeOf Expression Is [Enum] Then Expression = Convert.ToInt64(Expression)
            If TypeOf Expression Is String AndAlso Style <> "" AndAlso IsNumeric(Expression) Then Expression = CDbl(Expression)
            Return Strings.Format(Expression, Style)
        End Function

        ' The text shown for item Index of a ListBox or ComboBox.
        Public Function GetItemString(ByVal LB As ListControl, ByVal Index As Integer) As String
            Return LB.GetItemText(CObj(LB).Items(Index))
        End Function

        ' Modal = 1 shows the form as a dialog of OwnerForm, 0 shows it modeless.
        Public Sub ShowForm(ByVal Form As Form, Optional ByVal Modal As Integer = 0, Optional ByVal OwnerForm As Form = Nothing)
            If Modal = 1 Then
                Form.ShowDialog(OwnerForm)
            Else
                Form.Show(OwnerForm)
            End If
        End Sub

        Public Function FontChangeBold(ByVal CurrentFont As Font, ByVal Bold As Boolean) As Font
            Return New Font(CurrentFont, If(Bold, CurrentFont.Style Or FontStyle.Bold, CurrentFont.Style And Not FontStyle.Bold))
        End Function

        ' Twips are 1/1440 inch; the screen resolution gives the pixels per inch.
        Private Function Dpi(ByVal X As Boolean) As Single
            Using g As Graphics = Graphics.FromHwnd(IntPtr.Zero)
                Return If(X, g.DpiX, g.DpiY)
            End Using
        End Function

        Public Function PixelsToTwipsX(ByVal X As Double) As Double
            Return X * 1440 / Dpi(True)
        End Function

        Public Function PixelsToTwipsY(ByVal Y As Double) As Double
            Return Y * 1440 / Dpi(False)
        End Function

        Public Function TwipsToPixelsX(ByVal X As Double) As Double
            Return X * Dpi(True) / 1440
        End Function

        Public Function TwipsToPixelsY(ByVal Y As Double) As Double
            Return Y * Dpi(False) / 1440
        End Function

    End Module

End Namespace
