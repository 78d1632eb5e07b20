Namespace MD.Common
    ''' <summary>
    ''' Gives a group of labels one font size: the largest at which every label's text fits
    ''' inside the label.
    ''' </summary>
    Public Class TextAutoSize

#Region "   Private Vars"

        Private Const cFlags As TextFormatFlags = TextFormatFlags.WordBreak Or TextFormatFlags.NoPrefix

        Private m_Enabled As Boolean
        Private m_oControls As Control()
        Private m_Refreshing As Boolean

#End Region

        ''' <summary>
        ''' Only RefreshFont changes the font; Enabled is kept but changes nothing.
        ''' </summary>
        Public Sub New(ByVal Enabled As Boolean, ByVal ParamArray Controls() As Control)
            m_Enabled = Enabled
            m_oControls = Controls
        End Sub

#Region "   Public Methods"

        ''' <summary>
        ''' Sets every label of the group to the largest font size at which all their texts fit.
        ''' Each label keeps its own font family and style.
        ''' </summary>
        Public Sub RefreshFont()
            If m_Refreshing Then Exit Sub
            m_Refreshing = True
            Try
                ' The label height in pixels is more than any font size in points that can fit it.
                Dim sHigh As Single = 1
                For Each oControl As Control In m_oControls
                    sHigh = Math.Max(sHigh, oControl.ClientSize.Height)
                Next

                Dim sLow As Single = 1
                If AllFit(sHigh) Then
                    sLow = sHigh
                Else
                    ' Binary search to a quarter of a unit.
                    Do While sHigh - sLow > 0.25!
                        Dim sMid As Single = (sLow + sHigh) / 2
                        If AllFit(sMid) Then
                            sLow = sMid
                        Else
                            sHigh = sMid
                        End If
                    Loop
                End If

                For Each oControl As Control In m_oControls
                    Dim oFont As Font = oControl.Font
                    If oFont.Size <> sLow Then
                        oControl.Font = New Font(oFont.FontFamily, sLow, oFont.Style, oFont.Unit, oFont.GdiCharSet, oFont.GdiVerticalFont)
                    End If
                Next
            Finally
                m_Refreshing = False
            End Try
        End Sub

#End Region

#Region "   Private Methods"

        Private Function AllFit(ByVal Size As Single) As Boolean
            For Each oControl As Control In m_oControls
                If Not TextFits(oControl, Size) Then Return False
            Next
            Return True
        End Function

        Private Shared Function TextFits(ByVal TheControl As Control, ByVal Size As Single) As Boolean
            If TheControl.Text = "" Then Return True

            Dim oArea As Rectangle = TheControl.ClientRectangle
            oArea = New Rectangle(oArea.X + TheControl.Padding.Left, oArea.Y + TheControl.Padding.Top, _
                                  oArea.Width - TheControl.Padding.Horizontal, oArea.Height - TheControl.Padding.Vertical)
            If oArea.Width <= 0 OrElse oArea.Height <= 0 Then Return False

            Dim oFont As Font = TheControl.Font
            Using oTestFont As New Font(oFont.FontFamily, Size, oFont.Style, oFont.Unit, oFont.GdiCharSet, oFont.GdiVerticalFont)
                Dim oNeeded As Size = TextRenderer.MeasureText(TheControl.Text, oTestFont, New Size(oArea.Width, Integer.MaxValue), cFlags)
                Return oNeeded.Width <= oArea.Width AndAlso oNeeded.Height <= oArea.Height
            End Using
        End Function

#End Region

    End Class
End Namespace
