' Draws a plan view of the bridge straight onto the form, as concentric arcs when sngRcurv is
' positive or as horizontal lines when it is zero, then marks bearings and braces at distances
' measured along dblLgbr. PlotBridge1 draws one band of width sngTopl, and PlotBridge2 draws two
' such bands whose centres sit sngOffset either side of the centreline. Both read shared form
' fields and 1-based location arrays, and fit the drawing into a box derived from w and h. Each
' call creates and disposes its own Graphics and Pen. The two menu handlers open other forms
' modally.
Option Strict Off
Option Explicit On
Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form

	
	''' <summary>
	''' Draws the single-band plan: a chord of 0.9*w, from 0.05*w to 0.95*w, with a height kept near
	''' 0.4*h around 0.75*h; w and h are only read. The output goes through CreateGraphics, so it is
	''' lost when the form repaints and must be drawn again. A negative sngRcurv matches neither
	''' branch, so nothing is drawn.
	''' </summary>
	Private Sub PlotBridge1(ByRef w As Single, ByRef h As Single) 'NOTE: the drawing area is taken about equal to 90% of the form height and the same for width
		
		Dim dblAang, dblDlang As Single
		Dim Y0, X0 As Single
		Dim LEx, LEy, REx, REy As Single
		Dim Pi As Single
		Dim Deltalng, aa, bb As Single
		Dim R, R2 As Single
		Dim scl As Single
		Dim i As Single
		Dim Spnwidth As Single
		Dim drw As System.Drawing.Graphics
		drw = Me.CreateGraphics
		
		Dim p As New Pen(Color.Black, 2)
		
		'-----Top flange
		'MODEL:Straight
		If dblLgbr <= 0 Then
			p.Dispose()
			drw.Dispose()
			Exit Sub
		End If
		
		'REAL MODEL
		If sngRcurv > 0 Then
			Pi = 4 * Math.Atan(1)
			Deltalng = dblLgbr / sngRcurv 'bridge arc angle; in radiants
			
			'Bridge arc
			dblAang = 270 - (0.5 * Deltalng) * 180 / Pi 'arc start angle
			dblDlang = (Deltalng * 180) / Pi 'delta angle
			
			X0 = 0.5 * w 'center point coord.
			
			' Chooses R so the arc's chord is 0.9*w, since R*sin(half angle) = 0.45*w. With w =
			' 600 and Deltalng = 1, R is about 0.45*600/0.4794 = 563.2 pixels.
			R = 0.45 * w / Math.Sin(0.5 * Deltalng) 'external curvature radius of the Bridge arc
			' scl maps the outer edge radius (sngRcurv*12 plus half of sngTopl) onto R, so the
			' inner edge R2 lies sngTopl units inside it at the same scale.
			scl = R / (sngRcurv * 12 + 0.5 * sngTopl)
			R2 = R - sngTopl * scl
			
			' R - R2*cos(half angle) is the drawn height of the band, from the top of the outer
			' arc down to the ends of the inner arc. If it fits in 0.4*h, the band is centred on
			' 0.75*h.
			If (R - R2 * Math.Cos(0.5 * Deltalng)) <= (0.4 * h) Then
				LEx = X0 - R 'ext.Lsupp. coord.
				' LEy is the top of the outer arc's bounding square, and also the top of the arc,
				' because the arc is centred on 270 degrees.
				LEy = (0.75 * h - (R - R2 * Math.Cos(0.5 * Deltalng)) / 2) 'ext.Lsupp.coord.
				Y0 = LEy + R 'center point Ycoord.
				
				'Draw TopFlange
				
				'External arc
				Spnwidth = 2 * R
				drw.DrawArc(p, LEx, LEy, Spnwidth, Spnwidth, dblAang, dblDlang)
				
				'Internal arc
				LEx = X0 - R2
				' The inner square starts R - R2 = sngTopl*scl lower, so both arcs share the
				' centre (X0, Y0).
				LEy = (LEy + sngTopl * scl)
				Spnwidth = 2 * R2
				drw.DrawArc(p, LEx, LEy, Spnwidth, Spnwidth, dblAang, dblDlang)
			Else
				If (R - R2 * Math.Cos(0.5 * Deltalng)) > (0.4 * h) Then
					' The band is too tall, so R2 is solved for a height of exactly 0.4*h. With
					' scl now based on the inner edge radius sngRcurv*12 - 0.5*sngTopl, R = R2*(1
					' + sngTopl/(sngRcurv*12 - 0.5*sngTopl)), and putting that into R -
					' R2*cos(half angle) = 0.4*h gives this denominator.
					R2 = (0.4 * h) / (1 + sngTopl / (sngRcurv * 12 - 0.5 * sngTopl) - Math.Cos(0.5 * Deltalng))
					scl = R2 / (sngRcurv * 12 - 0.5 * sngTopl)
					R = R2 + sngTopl * scl
					
					If R >= (0.4 * h) Then
						LEx = X0 - R 'ext.Lsupp. coord.
						' On this path the top of the outer arc is pinned at 0.55*h, so the 0.4*h
						' of height ends at 0.95*h.
						LEy = (0.55 * h) ' ext.Lsupp.coord.
						Y0 = LEy + R 'center point Ycoord.
						
						'Draw TopFlange
						
						'External arc
						Spnwidth = 2 * R
						drw.DrawArc(p, LEx, LEy, Spnwidth, Spnwidth, dblAang, dblDlang)
						
						'Internal arc
						LEx = X0 - R2
						LEy = (LEy + sngTopl * scl)
						Spnwidth = 2 * R2
						drw.DrawArc(p, LEx, LEy, Spnwidth, Spnwidth, dblAang, dblDlang)
					Else
						If R < (0.4 * h) Then
							' sin(x - Pi/2) equals -cos(x), so this is R = 0.4*h/(1 - cos(half
							' angle)), which makes the outer arc's sagitta alone 0.4*h; scl and R2
							' are then rebuilt from the outer edge as in the first case.
							R = (0.4 * h) / (1 + Math.Sin(0.5 * Deltalng - Pi / 2))
							scl = R / (sngRcurv * 12 + 0.5 * sngTopl)
							R2 = R - sngTopl * scl
							
							' If even this R is no more than 0.2*h, the method returns without
							' drawing the band, the bearings or the braces.
							If R > (0.2 * h) Then
								LEx = X0 - R 'ext.Lsupp. coord.
								LEy = (0.55 * h) ' ext.Lsupp.coord.
								Y0 = LEy + R 'center point Ycoord.
								
								'Draw TopFlange
								
								'External arc
								Spnwidth = 2 * R
								drw.DrawArc(p, LEx, LEy, Spnwidth, Spnwidth, dblAang, dblDlang)
								
								'Internal arc
								LEx = X0 - R2
								LEy = (LEy + sngTopl * scl)
								Spnwidth = 2 * R2
								drw.DrawArc(p, LEx, LEy, Spnwidth, Spnwidth, dblAang, dblDlang)
							Else
								p.Dispose()
								drw.Dispose()
								Exit Sub
							End If
						End If
					End If
				End If
			End If
			
			'-----Bearings
			For i = 1 To intNofSupport
				
				' Locations beyond dblLgbr are skipped.
				If dblLocSupport(i) <= (dblLgbr) Then
					' aa is the arc angle covered up to this location. bb turns it into a
					' counter-clockwise polar angle about (X0, Y0): location 0 gives Pi/2 + half
					' angle at the left end, dblLgbr gives Pi/2 - half angle at the right end, and
					' the midpoint gives Pi/2 at the top. The y term is subtracted because screen
					' y grows downward.
					aa = Deltalng * dblLocSupport(i) / dblLgbr
					bb = Pi / 2 + Deltalng / 2 - aa
					'-----Left rotation supports
					LEx = X0 + (R2 * Math.Cos(bb))
					LEy = Y0 - (R2 * Math.Sin(bb))
					REx = X0 + (R * Math.Cos(bb))
					REy = Y0 - (R * Math.Sin(bb))
					' Each bearing is a radial segment across the band, from the inner edge R2 to
					' the outer edge R.
					drw.DrawLine(p, LEx, LEy, REx, REy)
				End If
				
			Next i
			' Bearings keep the 2-pixel pen; every line after this uses width 1.
			p.Width = 1
			
			'Internal Cross Braces
			p.Color = Color.Green
			For i = 1 To intNofIntBrc
				
				If dblLocIntBrc(i) <= (dblLgbr) Then
					aa = Deltalng * dblLocIntBrc(i) / dblLgbr
					bb = Pi / 2 + Deltalng / 2 - aa
					LEx = X0 + (R2 * Math.Cos(bb))
					LEy = Y0 - (R2 * Math.Sin(bb))
					REx = X0 + (R * Math.Cos(bb))
					REy = Y0 - (R * Math.Sin(bb))
					drw.DrawLine(p, LEx, LEy, REx, REy)
				End If
				
			Next i
			
			'Two-point cross braces (DEFINED ORIENTATION)
			p.Color = Color.Brown
			For i = 1 To intNofTplBrc
				
				' A two-point brace is drawn only when both of its ends lie within the length.
				' Type 1 runs from the inner edge at the first location to the outer edge at the
				' second, type 2 runs the other way, and any other type is not drawn.
				If dblLoc1TplBrc(i) <= (dblLgbr) And dblLoc2TplBrc(i) <= (dblLgbr) Then
					If intTypeTplBrc(i) = 1 Then
						
						aa = Deltalng * dblLoc1TplBrc(i) / dblLgbr
						bb = Pi / 2 + Deltalng / 2 - aa
						LEx = X0 + (R2 * Math.Cos(bb))
						LEy = Y0 - (R2 * Math.Sin(bb))
						aa = Deltalng * dblLoc2TplBrc(i) / dblLgbr
						bb = Pi / 2 + Deltalng / 2 - aa
						REx = X0 + (R * Math.Cos(bb))
						REy = Y0 - (R * Math.Sin(bb))
						drw.DrawLine(p, LEx, LEy, REx, REy)
					End If
					If intTypeTplBrc(i) = 2 Then
						
						aa = Deltalng * dblLoc1TplBrc(i) / dblLgbr
						bb = Pi / 2 + Deltalng / 2 - aa
						LEx = X0 + (R * Math.Cos(bb))
						LEy = Y0 - (R * Math.Sin(bb))
						aa = Deltalng * dblLoc2TplBrc(i) / dblLgbr
						bb = Pi / 2 + Deltalng / 2 - aa
						REx = X0 + (R2 * Math.Cos(bb))
						REy = Y0 - (R2 * Math.Sin(bb))
						drw.DrawLine(p, LEx, LEy, REx, REy)
					End If
				End If
			Next i
			'MODEL:STRAIGHT
		Else
			If sngRcurv = 0 Then
				
				' In the straight model dblAang and dblDlang hold the y of the upper and lower
				' edges. At 0.9*w pixels per dblLgbr*12 units, half of sngTopl lies on each side
				' of 0.75*h.
				dblAang = 0.75 * h - (0.45 * w * sngTopl) / (dblLgbr * 12)
				dblDlang = 0.75 * h + (0.45 * w * sngTopl) / (dblLgbr * 12)
				' These clamps keep the band between 0.05*h and 0.2*h tall. Example: w = 600, h =
				' 400, sngTopl = 12 and dblLgbr = 100 give edges at 297.3 and 302.7, which the
				' minimum clamps widen to 290 and 310.
				If dblAang < 0.65 * h Then dblAang = 0.65 * h
				If dblDlang > 0.85 * h Then dblDlang = 0.85 * h
				If dblAang > 0.725 * h Then dblAang = 0.725 * h
				If dblDlang < 0.775 * h Then dblDlang = 0.775 * h
				
				LEx = 0.05 * w
				REx = 0.95 * w
				
				drw.DrawLine(p, LEx, dblAang, REx, dblAang)
				drw.DrawLine(p, LEx, dblDlang, REx, dblDlang)
				
				'-----Bearings
				For i = 1 To intNofSupport
					
					If dblLocSupport(i) <= (dblLgbr) Then
						' A location maps linearly from 0.05*w at 0 to 0.95*w at dblLgbr, and the
						' bearing is a vertical line across the band.
						LEx = (0.05 * w + (0.9 * w * dblLocSupport(i) / dblLgbr))
						drw.DrawLine(p, LEx, dblDlang, LEx, dblAang)
					End If
					
				Next i
				p.Width = 1
				
				'Internal Braces
				p.Color = Color.Green
				For i = 1 To intNofIntBrc
					
					If dblLocIntBrc(i) <= (dblLgbr) Then
						LEx = (0.05 * w + (0.9 * w * dblLocIntBrc(i) / dblLgbr))
						drw.DrawLine(p, LEx, dblDlang, LEx, dblAang)
					End If
				Next i
				
				p.Color = Color.Brown
				For i = 1 To intNofTplBrc
					
					If dblLoc1TplBrc(i) <= (dblLgbr) And dblLoc2TplBrc(i) <= (dblLgbr) Then
						' Type 1 runs from the lower edge at the first location to the upper edge
						' at the second; type 2 runs from upper to lower.
						If intTypeTplBrc(i) = 1 Then
							LEx = (0.05 * w + (0.9 * w * dblLoc1TplBrc(i) / dblLgbr))
							REx = (0.05 * w + (0.9 * w * dblLoc2TplBrc(i) / dblLgbr))
							drw.DrawLine(p, LEx, dblDlang, REx, dblAang)
						End If
						If intTypeTplBrc(i) = 2 Then
							LEx = (0.05 * w + (0.9 * w * dblLoc1TplBrc(i) / dblLgbr))
							REx = (0.05 * w + (0.9 * w * dblLoc2TplBrc(i) / dblLgbr))
							drw.DrawLine(p, LEx, dblAang, REx, dblDlang)
						End If
					End If
				Next i
				p.Width = 1
			End If
		End If
		p.Dispose()
		drw.Dispose()
	End Sub
	
	''' <summary>
	''' Draws the two-band plan in the same 0.9*w by 0.4*h box as PlotBridge1. Besides bearings and
	''' internal braces, it draws external braces from intNofExtBrc and dblLocExtBrc between the two
	''' bands.
	''' </summary>
	Private Sub PlotBridge2(ByRef w As Single, ByRef h As Single) 'NOTE: the drawing area is taken about equal to 90% of the form height and the same for width
		
		Dim dblAang, dblDlang As Single
		Dim Y0, X0 As Single
		Dim LEx, LEy, REx, REy As Single
		Dim LEyi As Single
		Dim Pi As Single
		Dim Deltalng, aa, bb As Single
		Dim R, R2, R3, R4 As Single
		Dim scl As Single
		Dim i As Single
		Dim Spnwidth As Single
		Dim REquotaTN1, REquotaTP1 As Single
		Dim drw As System.Drawing.Graphics
		drw = Me.CreateGraphics
		
		Dim p As New Pen(Color.Black, 2)
		
		'-----Top flange
		'MODEL:Straight
		If dblLgbr <= 0 Then
			p.Dispose()
			drw.Dispose()
			Exit Sub
		End If
		'REAL MODEL
		If sngRcurv > 0 Then
			Pi = 4 * Math.Atan(1)
			Deltalng = dblLgbr / sngRcurv 'bridge arc angle; in radiants
			'Bridge arc
			dblAang = 270 - (0.5 * Deltalng) * 180 / Pi 'arc start angle
			dblDlang = (Deltalng * 180) / Pi 'delta angle
			
			X0 = 0.5 * w 'center point coord.
			R = 0.45 * w / Math.Sin(0.5 * Deltalng) 'external curvature radius of the Bridge arc
			
			' The outermost edge (sngRcurv*12 + sngOffset + 0.5*sngTopl) maps to R. R3 is the
			' inner edge of the outer band, R2 lies 2*sngOffset further in and is the outer edge
			' of the inner band, and R4 is its inner edge. Whether R3 or R2 is larger depends on
			' whether sngTopl exceeds 2*sngOffset.
			scl = R / (sngRcurv * 12 + sngOffset + 0.5 * sngTopl) 'Scale
			
			'Radii
			R3 = R - sngTopl * scl 'int. outside top flange
			R2 = R - 2 * sngOffset * scl 'ext. bottom flange
			R4 = R2 - sngTopl * scl 'int. bottom flange
			
			
			' This is the same height test as in PlotBridge1, but measured down to the innermost
			' edge R4.
			If (R - R4 * Math.Cos(0.5 * Deltalng)) <= (0.4 * h) Then
				
				LEx = X0 - R 'ext.Lsupp. coord.
				
				LEy = (0.75 * h - (R - R4 * Math.Cos(0.5 * Deltalng)) / 2) 'ext.Lsupp.coord.
				
				Y0 = LEy + R 'center point Ycoord.
				
				'Draw TopFlange
				
				'External arc
				Spnwidth = 2 * R
				drw.DrawArc(p, LEx, LEy, Spnwidth, Spnwidth, dblAang, dblDlang)
				
				'Internal arc
				LEx = X0 - R3
				LEyi = (LEy + sngTopl * scl)
				Spnwidth = 2 * R3
				drw.DrawArc(p, LEx, LEyi, Spnwidth, Spnwidth, dblAang, dblDlang)
				
				'Draw Bottom Flange
				
				'External arc
				LEx = X0 - R2
				' Each bounding square is moved down by R minus its own radius, so all four arcs
				' share the centre (X0, Y0).
				LEyi = (LEy + 2 * sngOffset * scl)
				Spnwidth = 2 * R2
				drw.DrawArc(p, LEx, LEyi, Spnwidth, Spnwidth, dblAang, dblDlang)
				
				'Internal arc
				LEx = X0 - R4
				LEyi = (LEy + (2 * sngOffset + sngTopl) * scl)
				Spnwidth = 2 * R4
				drw.DrawArc(p, LEx, LEyi, Spnwidth, Spnwidth, dblAang, dblDlang)
				
			Else
				If (R - R4 * Math.Cos(0.5 * Deltalng)) > (0.4 * h) Then
					' The refit bases scl on the innermost edge radius sngRcurv*12 - sngOffset -
					' 0.5*sngTopl, so R = R4 + (2*sngOffset + sngTopl)*scl and R - R4*cos(half
					' angle) = 0.4*h. The other radii are then built outward from R4.
					R4 = (0.4 * h) / (1 + (2 * sngOffset + sngTopl) / (sngRcurv * 12 - sngOffset - 0.5 * sngTopl) - Math.Cos(0.5 * Deltalng))
					scl = R4 / (sngRcurv * 12 - sngOffset - 0.5 * sngTopl)
					R2 = R4 + sngTopl * scl
					R3 = R4 + 2 * sngOffset * scl
					R = R3 + sngTopl * scl
					'Radii
					If R >= (0.4 * h) Then
						LEx = X0 - R 'ext.Lsupp. coord.
						LEy = (0.55 * h) ' ext.Lsupp.coord.
						Y0 = LEy + R 'center point Ycoord.
						
						'Draw TopFlange
						
						'External arc
						Spnwidth = 2 * R
						drw.DrawArc(p, LEx, LEy, Spnwidth, Spnwidth, dblAang, dblDlang)
						
						'Internal arc
						LEx = X0 - R3
						LEyi = (LEy + sngTopl * scl)
						Spnwidth = 2 * R3
						drw.DrawArc(p, LEx, LEyi, Spnwidth, Spnwidth, dblAang, dblDlang)
						
						'Draw Bottom Flange
						
						'External arc
						LEx = X0 - R2
						LEyi = (LEy + 2 * sngOffset * scl)
						Spnwidth = 2 * R2
						drw.DrawArc(p, LEx, LEyi, Spnwidth, Spnwidth, dblAang, dblDlang)
						
						'Internal arc
						LEx = X0 - R4
						LEyi = (LEy + (2 * sngOffset + sngTopl) * scl)
						Spnwidth = 2 * R4
						drw.DrawArc(p, LEx, LEyi, Spnwidth, Spnwidth, dblAang, dblDlang)
						
					Else
						If R < (0.4 * h) Then
							' As in PlotBridge1, this sets the outer arc's sagitta R*(1 - cos(half
							' angle)) to 0.4*h, and the other radii are rebuilt inward from R.
							R = (0.4 * h) / (1 + Math.Sin(0.5 * Deltalng - Pi / 2))
							scl = R / (sngRcurv * 12 + sngOffset + 0.5 * sngTopl)
							R3 = R - sngTopl * scl
							R2 = R - 2 * sngOffset * scl
							R4 = R2 - sngTopl * scl
							'Radii
							
							If R > (0.2 * h) Then
								LEx = X0 - R 'ext.Lsupp. coord.
								LEy = (0.55 * h) ' ext.Lsupp.coord.
								Y0 = LEy + R 'center point Ycoord.
								
								'Draw TopFlange
								
								'External arc
								Spnwidth = 2 * R
								drw.DrawArc(p, LEx, LEy, Spnwidth, Spnwidth, dblAang, dblDlang)
								
								'Internal arc
								LEx = X0 - R3
								LEyi = (LEy + sngTopl * scl)
								Spnwidth = 2 * R3
								drw.DrawArc(p, LEx, LEyi, Spnwidth, Spnwidth, dblAang, dblDlang)
								
								'Draw Bottom Flange
								
								'External arc
								LEx = X0 - R2
								LEyi = (LEy + 2 * sngOffset * scl)
								Spnwidth = 2 * R2
								drw.DrawArc(p, LEx, LEyi, Spnwidth, Spnwidth, dblAang, dblDlang)
								
								'Internal arc
								LEx = X0 - R4
								LEyi = (LEy + (2 * sngOffset + sngTopl) * scl)
								Spnwidth = 2 * R4
								drw.DrawArc(p, LEx, LEyi, Spnwidth, Spnwidth, dblAang, dblDlang)
							Else
								p.Dispose()
								drw.Dispose()
								Exit Sub
							End If
						End If
					End If
				End If
			End If
			
			'-----Bearings
			For i = 1 To intNofSupport
				
				If dblLocSupport(i) <= (dblLgbr) Then
					aa = Deltalng * dblLocSupport(i) / dblLgbr
					bb = Pi / 2 + Deltalng / 2 - aa
					'-----Left rotation supports
					LEx = X0 + (R4 * Math.Cos(bb))
					LEy = Y0 - (R4 * Math.Sin(bb))
					REx = X0 + (R * Math.Cos(bb))
					REy = Y0 - (R * Math.Sin(bb))
					' Bearings span both bands, from R4 out to R.
					drw.DrawLine(p, LEx, LEy, REx, REy)
				End If
				
			Next i
			p.Width = 1
			
			'Internal Cross Braces
			p.Color = Color.Green
			For i = 1 To intNofIntBrc
				
				If dblLocIntBrc(i) <= (dblLgbr) Then
					aa = Deltalng * dblLocIntBrc(i) / dblLgbr
					bb = Pi / 2 + Deltalng / 2 - aa
					LEx = X0 + (R3 * Math.Cos(bb))
					LEy = Y0 - (R3 * Math.Sin(bb))
					REx = X0 + (R * Math.Cos(bb))
					REy = Y0 - (R * Math.Sin(bb))
					' An internal brace is two radial segments, one across each band: R3 to R and
					' R4 to R2.
					drw.DrawLine(p, LEx, LEy, REx, REy)
					LEx = X0 + (R4 * Math.Cos(bb))
					LEy = Y0 - (R4 * Math.Sin(bb))
					REx = X0 + (R2 * Math.Cos(bb))
					REy = Y0 - (R2 * Math.Sin(bb))
					drw.DrawLine(p, LEx, LEy, REx, REy)
					
				End If
				
			Next i
			
			'#######External Cross Braces##########################
			p.Color = Color.Purple
			For i = 1 To intNofExtBrc
				
				If dblLocExtBrc(i) <= (dblLgbr) Then
					aa = Deltalng * dblLocExtBrc(i) / dblLgbr
					bb = Pi / 2 + Deltalng / 2 - aa
					LEx = X0 + (R3 * Math.Cos(bb))
					LEy = Y0 - (R3 * Math.Sin(bb))
					REx = X0 + (R2 * Math.Cos(bb))
					REy = Y0 - (R2 * Math.Sin(bb))
					' An external brace joins radii R3 and R2, between the two bands.
					drw.DrawLine(p, LEx, LEy, REx, REy)
					
				End If
			Next i
			
			'######TWO_POINT CROSS BRACES (DEFINED ORIENTATION)
			
			p.Color = Color.Brown
			For i = 1 To intNofTplBrc
				If dblLoc1TplBrc(i) <= (dblLgbr) And dblLoc2TplBrc(i) <= (dblLgbr) Then
					' Type 1 draws a line in each band, from its inner edge at the first location
					' to its outer edge at the second. Type 2 runs from the outer edge at the
					' first location to the inner edge at the second.
					If intTypeTplBrc(i) = 1 Then
						
						aa = Deltalng * dblLoc1TplBrc(i) / dblLgbr
						bb = Pi / 2 + Deltalng / 2 - aa
						LEx = X0 + (R3 * Math.Cos(bb))
						LEy = Y0 - (R3 * Math.Sin(bb))
						
						aa = Deltalng * dblLoc2TplBrc(i) / dblLgbr
						bb = Pi / 2 + Deltalng / 2 - aa
						REx = X0 + (R * Math.Cos(bb))
						REy = Y0 - (R * Math.Sin(bb))
						drw.DrawLine(p, LEx, LEy, REx, REy)
						
						aa = Deltalng * dblLoc1TplBrc(i) / dblLgbr
						bb = Pi / 2 + Deltalng / 2 - aa
						LEx = X0 + (R4 * Math.Cos(bb))
						LEy = Y0 - (R4 * Math.Sin(bb))
						
						aa = Deltalng * dblLoc2TplBrc(i) / dblLgbr
						bb = Pi / 2 + Deltalng / 2 - aa
						REx = X0 + (R2 * Math.Cos(bb))
						REy = Y0 - (R2 * Math.Sin(bb))
						drw.DrawLine(p, LEx, LEy, REx, REy)
						
					ElseIf intTypeTplBrc(i) = 2 Then
						
						aa = Deltalng * dblLoc1TplBrc(i) / dblLgbr
						bb = Pi / 2 + Deltalng / 2 - aa
						LEx = X0 + (R * Math.Cos(bb))
						LEy = Y0 - (R * Math.Sin(bb))
						
						aa = Deltalng * dblLoc2TplBrc(i) / dblLgbr
						bb = Pi / 2 + Deltalng / 2 - aa
						REx = X0 + (R3 * Math.Cos(bb))
						REy = Y0 - (R3 * Math.Sin(bb))
						drw.DrawLine(p, LEx, LEy, REx, REy)
						
						aa = Deltalng * dblLoc1TplBrc(i) / dblLgbr
						bb = Pi / 2 + Deltalng / 2 - aa
						LEx = X0 + (R2 * Math.Cos(bb))
						LEy = Y0 - (R2 * Math.Sin(bb))
						
						aa = Deltalng * dblLoc2TplBrc(i) / dblLgbr
						bb = Pi / 2 + Deltalng / 2 - aa
						REx = X0 + (R4 * Math.Cos(bb))
						REy = Y0 - (R4 * Math.Sin(bb))
						drw.DrawLine(p, LEx, LEy, REx, REy)
						
					End If
				End If
			Next i
			p.Color = Color.Black
			'MODEL:STRAIGHT=====================================================================
		Else
			If sngRcurv = 0 Then
				
				' These four values are the upper band's outer and inner edges, then the lower
				' band's inner and outer edges, at 0.9*w pixels per dblLgbr*12 units around
				' 0.75*h. When sngOffset exceeds half of sngTopl they run from top to bottom.
				dblAang = 0.75 * h - 0.9 * w * (sngOffset + 0.5 * sngTopl) / (dblLgbr * 12)
				dblDlang = 0.75 * h - 0.9 * w * (sngOffset - 0.5 * sngTopl) / (dblLgbr * 12)
				REquotaTP1 = (0.75 * h + 0.9 * w * (sngOffset - 0.5 * sngTopl) / (dblLgbr * 12))
				REquotaTN1 = (0.75 * h + 0.9 * w * (sngOffset + 0.5 * sngTopl) / (dblLgbr * 12))
				
				' If the top edge would rise above 0.55*h, the outer edges are pinned at 0.55*h
				' and 0.95*h, and each band takes the share sngTopl/(2*sngOffset + sngTopl) of
				' 0.4*h. Example: h = 400, w = 600, dblLgbr = 10, sngOffset = 60 and sngTopl = 12
				' give a top edge of 3, so the edges become 220, about 234.5, about 365.5 and 380.
				' Unlike PlotBridge1, this path sets no minimum thickness.
				If dblAang < (0.55 * h) Then
					dblAang = 0.55 * h
					dblDlang = 0.55 * h + 0.4 * h * (0.5 * sngTopl / (sngOffset + 0.5 * sngTopl))
					REquotaTP1 = 0.95 * h - 0.4 * h * (0.5 * sngTopl / (sngOffset + 0.5 * sngTopl))
					REquotaTN1 = 0.95 * h
				End If
				
				LEx = 0.05 * w 'Left Support coord.
				REx = 0.95 * w 'Right Support coord.
				
				drw.DrawLine(p, LEx, dblAang, REx, dblAang)
				drw.DrawLine(p, LEx, dblDlang, REx, dblDlang)
				drw.DrawLine(p, LEx, REquotaTP1, REx, REquotaTP1)
				drw.DrawLine(p, LEx, REquotaTN1, REx, REquotaTN1)
				
				
				For i = 1 To intNofSupport
					
					If dblLocSupport(i) <= (dblLgbr) Then
						LEx = (0.05 * w + (0.9 * w * dblLocSupport(i) / dblLgbr))
						' Bearings run the full height, from the bottom edge to the top edge.
						drw.DrawLine(p, LEx, REquotaTN1, LEx, dblAang)
					End If
					
				Next i
				p.Width = 1
				
				'Internal Braces
				p.Color = Color.Green
				For i = 1 To intNofIntBrc
					
					If dblLocIntBrc(i) <= (dblLgbr) Then
						LEx = (0.05 * w + (0.9 * w * dblLocIntBrc(i) / dblLgbr))
						drw.DrawLine(p, LEx, dblDlang, LEx, dblAang)
						' Each internal brace crosses the two bands separately.
						drw.DrawLine(p, LEx, REquotaTN1, LEx, REquotaTP1)
					End If
				Next i
				
				
				'#######External Braces##########################
				p.Color = Color.Purple
				For i = 1 To intNofExtBrc
					
					If dblLocExtBrc(i) <= (dblLgbr) Then
						LEx = (0.05 * w + (0.9 * w * dblLocExtBrc(i) / dblLgbr))
						' External braces span the gap between the inner edges of the two bands.
						drw.DrawLine(p, LEx, REquotaTP1, LEx, dblDlang)
					End If
				Next i
				
				
				'######TWO_POINT CROSS BRACES (DEFINED ORIENTATION)
				p.Color = Color.Brown
				For i = 1 To intNofTplBrc
					
					If dblLoc1TplBrc(i) <= (dblLgbr) And dblLoc2TplBrc(i) <= (dblLgbr) Then
						If intTypeTplBrc(i) = 1 Then
							LEx = (0.05 * w + (0.9 * w * dblLoc1TplBrc(i) / dblLgbr))
							REx = (0.05 * w + (0.9 * w * dblLoc2TplBrc(i) / dblLgbr))
							' Type 1 is mirrored between the bands: in the upper band it runs from
							' the inner edge to the outer edge, and in the lower band from the
							' outer edge to the inner edge, each from the first location to the
							' second. Type 2 reverses both lines.
							drw.DrawLine(p, LEx, dblDlang, REx, dblAang)
							drw.DrawLine(p, LEx, REquotaTN1, REx, REquotaTP1)
						ElseIf intTypeTplBrc(i) = 2 Then
							LEx = (0.05 * w + (0.9 * w * dblLoc1TplBrc(i) / dblLgbr))
							REx = (0.05 * w + (0.9 * w * dblLoc2TplBrc(i) / dblLgbr))
							drw.DrawLine(p, LEx, dblAang, REx, dblDlang)
							drw.DrawLine(p, LEx, REquotaTP1, REx, REquotaTN1)
						End If
					End If
				Next i
				p.Color = Color.Black
			End If
		End If
		p.Dispose()
		drw.Dispose()
	End Sub
	
	Public Sub mnuAnlySummary_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAnlySummary.Click
		' ShowDialog blocks until the summary form closes, so Dispose runs only after the user
		' dismisses it.
		frmAnlySummary.DefInstance.ShowDialog()
		frmAnlySummary.DefInstance.Dispose()
	End Sub
	Public Sub mnuAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAbout.Click
		' This uses the same modal show-then-dispose order as the summary menu item.
		frmAbout.DefInstance.ShowDialog()
		frmAbout.DefInstance.Dispose()
	End Sub
End Class
