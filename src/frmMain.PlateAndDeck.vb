' Draws a schematic of a girder on the form's surface. PlotPlate paints the web and the top and
' bottom flange segments as stacked horizontal bands, and PlotDeck paints the deck pours in a
' lower band. Both methods scale each segment length by 0.9 * w / dblLgbr, so the full girder
' length spans 90% of the width starting at the 5% margin. Each colours neighbouring segments
' alternately, then makes a second pass that centres a label in each segment. They read the form's
' shared segment counts and per-segment arrays, using elements 1 through each count, and draw
' through a Graphics they create and dispose themselves.
Option Strict Off
Option Explicit On
Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form
	
	'Plot the plate girder if there is any
	Private Sub PlotPlate(ByRef w As Single, ByRef h As Single)
		
		Dim currentGraphics As System.Drawing.Graphics
		currentGraphics = Me.CreateGraphics
		Dim i As Short
		Dim aBrush As New System.Drawing.SolidBrush(System.Drawing.Color.Lime)
		Dim BColor As Short
		Dim aFont As New System.Drawing.Font("Arial", 8)
		
		Dim aRect As System.Drawing.RectangleF
		
		
		'Draw flange and web sections based on the inputs
		'Web section
		If intNofWebThk > 0 And dblLgbr > 0 Then
			' Element 0 stays zero so that the first segment's left edge, built from element i-1,
			' starts at the left margin. Example: with w = 500 and dblLgbr = 100, a 20-unit
			' segment becomes 20 * 0.9 * 500 / 100 = 90 pixels.
			Dim wwebthk(intNofWebThk + 1) As Double
			wwebthk(0) = 0
			For i = 1 To intNofWebThk
				wwebthk(i) = dblLenWebThk(i) * 0.9 * w / dblLgbr
			Next 
			
			'===============================================================
			Dim ax, ay, bx, by As Single
			
			' The web band occupies 5% to 17% of the height, between the top flange band (2% to
			' 5%) and the bottom flange band (17% to 20%).
			ay = 0.05 * h
			by = 0.17 * h
			ax = 0.05 * w
			bx = 0.05 * w
			' BColor is a colour code toggled between 10 (lime) and 14 (yellow) after every
			' segment, so adjacent segments contrast.
			BColor = 10
			For i = 1 To intNofWebThk
				' ax trails bx by one segment: ax adds the previous width and bx the current one,
				' giving the left and right edges. With the example above, the first segment runs
				' from 25 to 115 pixels.
				ax = ax + wwebthk(i - 1)
				bx = bx + wwebthk(i)
				' A segment is filled only when both edges lie within 96% of the width. The colour
				' still toggles for skipped segments, so the alternation stays tied to segment
				' numbers.
				If ax <= 0.96 * w And bx <= 0.96 * w Then
					If BColor = 10 Then
						aBrush.Color = System.Drawing.Color.Lime
					ElseIf BColor = 14 Then 
						aBrush.Color = System.Drawing.Color.Yellow
					End If
					
					currentGraphics.FillRectangle(aBrush, New System.Drawing.RectangleF(ax, ay, bx - ax, by - ay))
					
				End If
				
				If BColor = 10 Then
					BColor = 14
				Else
					BColor = 10
				End If
			Next 
			'=============================================
			ay = 0.05 * h
			' The edges are reset and recomputed the same way for the label pass. Labels are drawn
			' even for segments whose fill was skipped.
			by = 0.17 * h
			ax = 0.05 * w
			bx = 0.05 * w
			For i = 1 To intNofWebThk
				ax = ax + wwebthk(i - 1)
				bx = bx + wwebthk(i)
				
				
				Dim textWebThk As String
				Dim textsizeWebThk As SizeF
				Dim x_StringWebThk, y_StringWebThk As Short
				
				' The label is the segment's thickness followed by two apostrophes. It is centred
				' by subtracting half the measured text size from the segment's midpoint, and the
				' position is converted to Short pixels.
				textWebThk = sngThkWebThk(i).ToString + "''"
				textsizeWebThk = currentGraphics.MeasureString(textWebThk, aFont)
				x_StringWebThk = CShort((ax + bx) / 2 - textsizeWebThk.Width / 2)
				y_StringWebThk = CShort((ay + by) / 2 - textsizeWebThk.Height / 2)
				currentGraphics.DrawString(textWebThk, aFont, Brushes.Black, x_StringWebThk, y_StringWebThk)
			Next 
		End If
		
		'Top Flange
		If intNofTpfThk > 0 And dblLgbr > 0 Then
			' The top flange repeats the web logic with its own arrays in the 2% to 5% band,
			' alternating codes 13 (magenta) and 12 (red).
			Dim wtpfthk(intNofTpfThk) As Double
			wtpfthk(0) = 0
			For i = 1 To intNofTpfThk
				wtpfthk(i) = dblLenTpfThk(i) * 0.9 * w / dblLgbr
			Next 
			
			Dim acx, acy, bcx, bcy As Single
			
			acy = 0.02 * h
			bcy = 0.05 * h
			acx = 0.05 * w
			bcx = 0.05 * w
			BColor = 13
			For i = 1 To intNofTpfThk
				acx = acx + wtpfthk(i - 1)
				bcx = bcx + wtpfthk(i)
				
				If acx <= 0.96 * w And bcx <= 0.96 * w Then
					If BColor = 13 Then
						aBrush.Color = System.Drawing.Color.Magenta
					ElseIf BColor = 12 Then 
						aBrush.Color = System.Drawing.Color.Red
					End If
					currentGraphics.FillRectangle(aBrush, New System.Drawing.RectangleF(acx, acy, bcx - acx, bcy - acy))
					
				End If
				
				If BColor = 13 Then
					BColor = 12
				Else
					BColor = 13
				End If
			Next 
			'----------------------------------
			acy = 0.02 * h
			bcy = 0.05 * h
			acx = 0.05 * w
			bcx = 0.05 * w
			
			For i = 1 To intNofTpfThk
				acx = acx + wtpfthk(i - 1)
				bcx = bcx + wtpfthk(i)
				Dim textTpfThk As String
				Dim textsizeTpfThk As SizeF
				Dim x_StringTpfThk, y_StringTpfThk As Short
				textTpfThk = sngThkTpfThk(i).ToString + "''"
				textsizeTpfThk = currentGraphics.MeasureString(textTpfThk, aFont)
				x_StringTpfThk = CShort((acx + bcx) / 2 - textsizeTpfThk.Width / 2)
				y_StringTpfThk = CShort((acy + bcy) / 2 - textsizeTpfThk.Height / 2)
				currentGraphics.DrawString(textTpfThk, aFont, Brushes.Black, x_StringTpfThk, y_StringTpfThk)
			Next 
		End If
		
		'Bottom Flange
		If intNofBtfThk > 0 And dblLgbr > 0 Then
			Dim wbtfthk() As Double
			ReDim wbtfthk(intNofBtfThk)
			'===========================================
			'wpage = pageplate * 0.9 * height / total pago length of whole girder
			wbtfthk(0) = 0
			For i = 1 To intNofBtfThk
				wbtfthk(i) = dblLenBtfThk(i) * 0.9 * w / dblLgbr
			Next 
			
			'===============================================================
			Dim ddx, ddy, ex, ey As Single
			
			' The bottom flange sits directly under the web, at 17% to 20% of the height, with the
			' same magenta/red alternation as the top flange.
			ddy = 0.17 * h
			ey = 0.2 * h
			ddx = 0.05 * w
			ex = 0.05 * w
			BColor = 13
			For i = 1 To intNofBtfThk
				ddx = ddx + wbtfthk(i - 1)
				ex = ex + wbtfthk(i)
				If ddx <= 0.96 * w And ex <= 0.96 * w Then
					If BColor = 13 Then
						aBrush.Color = System.Drawing.Color.Magenta
					ElseIf BColor = 12 Then 
						aBrush.Color = System.Drawing.Color.Red
					End If
					currentGraphics.FillRectangle(aBrush, New System.Drawing.RectangleF(ddx, ddy, ex - ddx, ey - ddy))
					
				End If
				If BColor = 13 Then
					BColor = 12
				Else
					BColor = 13
				End If
			Next 
			'=============================================
			ddy = 0.17 * h
			ey = 0.2 * h
			ddx = 0.05 * w
			ex = 0.05 * w
			For i = 1 To intNofBtfThk
				ddx = ddx + wbtfthk(i - 1)
				ex = ex + wbtfthk(i)
				
				Dim textBtfThk As String
				Dim textsizeBtfThk As SizeF
				Dim x_StringBtfThk, y_StringBtfThk As Short
				textBtfThk = sngThkBtfThk(i).ToString + "''"
				textsizeBtfThk = currentGraphics.MeasureString(textBtfThk, aFont)
				x_StringBtfThk = CShort((ddx + ex) / 2 - textsizeBtfThk.Width / 2)
				y_StringBtfThk = CShort((ddy + ey) / 2 - textsizeBtfThk.Height / 2)
				currentGraphics.DrawString(textBtfThk, aFont, Brushes.Black, x_StringBtfThk, y_StringBtfThk)
			Next 
		End If
		
		' The font, brush and graphics are created on each call, so they are released here before
		' returning.
		aFont.Dispose()
		aBrush.Dispose()
		currentGraphics.Dispose()
	End Sub
	Private Sub PlotDeck(ByRef w As Single, ByRef h As Single)
		
		Dim currentGraphics As System.Drawing.Graphics
		currentGraphics = Me.CreateGraphics
		Dim i As Short
		Dim aBrush As New System.Drawing.SolidBrush(System.Drawing.Color.Blue)
		Dim BColor As Short
		Dim aFont As New System.Drawing.Font("Arial", 8)
		
		'Deck Plot
		If intNofDeck > 0 And dblLgbr > 0 Then
			Dim wdeck(intNofDeck) As Double
			' ReDim Preserve sizes the shared pour-length array to intNofDeck + 1 elements. It
			' keeps existing values, adds zeros or drops elements beyond intNofDeck, so indexes 1
			' to intNofDeck are valid below.
			ReDim Preserve dblLenofPour(intNofDeck)
			'wpage = pageplate * 0.9 * height / total pago length of whole girder
			wdeck(0) = 0
			For i = 1 To intNofDeck
				wdeck(i) = dblLenofPour(i) * 0.9 * w / dblLgbr
			Next 
			
			'===============================================================
			Dim tempX1, tempY1, tempX2, tempY2 As Single
			'==========================================
			tempY1 = 0.3 * h
			' The deck band is 30% to 42% of the height, below the girder bands, alternating codes
			' 9 (blue) and 10 (lime) with the same 96% width limit.
			tempY2 = 0.42 * h
			tempX1 = 0.05 * w
			tempX2 = 0.05 * w
			BColor = 9
			For i = 1 To intNofDeck
				tempX1 = tempX1 + wdeck(i - 1)
				tempX2 = tempX2 + wdeck(i)
				If tempX1 <= 0.96 * w And tempX2 <= 0.96 * w Then
					If BColor = 9 Then
						aBrush.Color = System.Drawing.Color.Blue
					ElseIf BColor = 10 Then 
						aBrush.Color = System.Drawing.Color.Lime
					End If
					currentGraphics.FillRectangle(aBrush, New System.Drawing.RectangleF(tempX1, tempY1, tempX2 - tempX1, tempY2 - tempY1))
				End If
				
				If BColor = 9 Then
					BColor = 10
				Else
					BColor = 9
				End If
			Next 
			
			'================================================================
			'Text at the center of each Rectangle
			tempY1 = 0.3 * h
			tempY2 = 0.42 * h
			tempX1 = 0.05 * w
			tempX2 = 0.05 * w
			For i = 1 To intNofDeck
				tempX1 = tempX1 + wdeck(i - 1)
				tempX2 = tempX2 + wdeck(i)
				Dim textDeck As String
				Dim textsizeDeck As SizeF
				Dim x_StringDeck, y_StringDeck As Short
				' Deck labels show the pour length with a single apostrophe, whereas the plate
				' labels show thickness with two.
				textDeck = dblLenofPour(i).ToString & "'"
				textsizeDeck = currentGraphics.MeasureString(textDeck, aFont)
				x_StringDeck = CShort((tempX1 + tempX2) / 2 - textsizeDeck.Width / 2)
				y_StringDeck = CShort((tempY1 + tempY2) / 2 - textsizeDeck.Height / 2)
				currentGraphics.DrawString(textDeck, aFont, Brushes.Black, x_StringDeck, y_StringDeck)
			Next 
		End If
		aFont.Dispose()
		aBrush.Dispose()
		currentGraphics.Dispose()
	End Sub
End Class
