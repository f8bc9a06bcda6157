' Draws parts of a well model figure onto a Graphics object supplied by the caller. WELLRADIUS
' plots the well as a circle in plan view, scaled by SSCALE from the PLANX/PLANY origin, with a
' radius arrow and labels. VIEW refills the VIEWX/VIEWY coordinate tables and draws a fixed
' cross-section in pixel coordinates. FUATU and HIATU place an aquifer-type label at a point taken
' from those tables, so VIEW must run before either of them. X1 to Y3 are shared fields that both
' WELLRADIUS and VIEW overwrite.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class GOPRI
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Y is subtracted because screen y grows downward. For example, PLANX=100, D(21)=2 and
	''' SSCALE=10 give X1=120.
	''' </summary>
	Private Sub WELLRADIUS(ByVal WR As Graphics)
		With WR
			X1 = PLANX + D(21) * SSCALE
			Y1 = PLANY - D(22) * SSCALE
			WELLR = D(10) * SSCALE
			' The ellipse bounding box starts at the center minus the radius and is 2*WELLR wide.
			' The radius line runs from the center to the circle's right edge (X3,Y3).
			X2 = X1 - WELLR
			Y2 = Y1 - WELLR
			X3 = X1 + WELLR
			Y3 = Y1
			.DrawEllipse(Pens.Black, X2, Y2, WELLR * 2, WELLR * 2)
			.DrawEllipse(Pens.Black, X1 - 3, Y1 - 3, 6, 6)
			.DrawLine(Pens.Black, X1, Y1, X3, Y3)
			' Each arrowhead is two 4px strokes spread ±2px, one at the center end and one at the
			' rim end.
			.DrawLine(Pens.Black, X1, Y1, X1 + 4, Y1 - 2)
			.DrawLine(Pens.Black, X1, Y1, X1 + 4, Y1 + 2)
			.DrawLine(Pens.Black, X3, Y3, X3 - 4, Y3 - 2)
			.DrawLine(Pens.Black, X3, Y3, X3 - 4, Y3 + 2)
			TBNO = "中心(" & PR(708) & "," & PR(709) & ")"
			' The center text is measured so the radius text starts 4px after it, at X1+8+LINE1.
			LINE1 = .MeasureString(TBNO, FONTAP).Width
			' The radius is shown in metres with three decimals, so 1234.5 becomes "ｒ＝1,234.500
			' m".
			DAT1 = Format(D(10), "ｒ＝###,##0.000 m")
			.DrawString(TBNO, FONTAP, Brushes.Black, X1 + 4, Y1 - 16)
			.DrawString(DAT1, FONTAP, Brushes.Black, X1 + 8 + LINE1, Y1 - 16)
		End With
	End Sub
	
	Private Sub FUATU(ByVal FU As Graphics)
		' With VIEW's tables, this lands at x=180 and y=(800+1000)/2-16=884.
		FU.DrawString("自由帯水層", FONTAP, Brushes.Black, VIEWX(2), (VIEWY(4) + VIEWY(0)) / 2 - 16)
	End Sub
	
	Private Sub HIATU(ByVal HI As Graphics)
		' Uses the same position as FUATU, so the caller draws only one of the two labels.
		HI.DrawString("被圧帯水層", FONTAP, Brushes.Black, VIEWX(2), (VIEWY(4) + VIEWY(0)) / 2 - 16)
	End Sub
	
	Private Sub VIEW(ByVal VI As Graphics)
		' These are fixed pixel positions and do not depend on D or SSCALE. They are refilled on
		' every call.
		VIEWX(0) = 380
		VIEWX(1) = 100
		VIEWX(2) = 180
		VIEWX(3) = 220
		VIEWX(4) = 240
		VIEWX(5) = 360
		VIEWX(6) = 390
		VIEWX(7) = 420
		VIEWX(8) = 540
		VIEWX(9) = 560
		VIEWX(10) = 660
		VIEWX(11) = 680
		VIEWX(12) = 720
		VIEWX(13) = 300
		VIEWY(0) = 1000
		VIEWY(1) = 660
		VIEWY(2) = 700
		VIEWY(3) = 760
		VIEWY(4) = 800
		VIEWY(5) = 860
		VIEWY(6) = 900
		VIEWY(7) = 840
		VIEWY(8) = 940
		With VI
			' The dash-dot pen draws only the initial water-level line at VIEWY(2).
			Dim O2P As New System.Drawing.Pen(Color.Black)
			Dim O2B As New System.Drawing.Drawing2D.HatchBrush(System.Drawing.Drawing2D.HatchStyle.BackwardDiagonal, Color.Black)
			O2P.DashStyle = System.Drawing.Drawing2D.DashStyle.DashDot
			.DrawLine(Pens.Black, VIEWX(1), VIEWY(0), VIEWX(12), VIEWY(0))
			' Ground surface steps down from left to right: y=660 at x 100–240, sloping to 760 at
			' x 360–420, then sloping to 860 at x 540–720.
			.DrawLine(Pens.Black, VIEWX(1), VIEWY(1), VIEWX(4), VIEWY(1))
			.DrawLine(Pens.Black, VIEWX(4), VIEWY(1), VIEWX(5), VIEWY(3))
			.DrawLine(Pens.Black, VIEWX(5), VIEWY(3), VIEWX(7), VIEWY(3))
			.DrawLine(Pens.Black, VIEWX(7), VIEWY(3), VIEWX(8), VIEWY(5))
			.DrawLine(Pens.Black, VIEWX(8), VIEWY(5), VIEWX(12), VIEWY(5))
			.DrawLine(O2P, VIEWX(1), VIEWY(2), VIEWX(12), VIEWY(2))
			.DrawLine(Pens.Black, VIEWX(5), VIEWY(4), VIEWX(12), VIEWY(4))
			.DrawLine(Pens.Black, VIEWX(8), VIEWY(6), VIEWX(12), VIEWY(6))
			' Each well is a shaft from the surface to a 10x39 rectangle, with a 6px circle at its
			' top.
			.DrawLine(Pens.Black, VIEWX(3), VIEWY(1), VIEWX(3), VIEWY(7))
			.DrawRectangle(Pens.Black, VIEWX(3) - 5, VIEWY(7), 10, 39)
			.DrawEllipse(Pens.Black, VIEWX(3) - 3, VIEWY(1) - 6, 6, 6)
			.DrawLine(Pens.Black, VIEWX(6), VIEWY(3), VIEWX(6), VIEWY(8))
			.DrawRectangle(Pens.Black, VIEWX(6) - 5, VIEWY(8), 10, 39)
			.DrawEllipse(Pens.Black, VIEWX(6) - 3, VIEWY(3) - 6, 6, 6)
			' The curves join VIEWY(4) to the top corners of the rectangle. The 70%/90% horizontal
			' and 16%/70% vertical control points steepen each curve near the well. For example,
			' the first curve starts at (100,800), ends at (215,840), and has its first control
			' point at (180.5,806.4).
			.DrawBezier(Pens.Black, VIEWX(1), CSng(VIEWY(4)), CSng(VIEWX(1) + (VIEWX(3) - 5 - VIEWX(1)) * 0.7), CSng(VIEWY(4) + (VIEWY(7) - VIEWY(4)) * 0.16), CSng(VIEWX(1) + (VIEWX(3) - 5 - VIEWX(1)) * 0.9), CSng(VIEWY(4) + (VIEWY(7) - VIEWY(4)) * 0.7), CSng(VIEWX(3) - 5), CSng(VIEWY(7)))
			.DrawBezier(Pens.Black, VIEWX(5), CSng(VIEWY(4)), CSng(VIEWX(5) - (VIEWX(5) - VIEWX(3) + 5) * 0.6), CSng(VIEWY(4) + (VIEWY(7) - VIEWY(4)) * 0.16), CSng(VIEWX(5) - (VIEWX(5) - VIEWX(3) + 5) * 0.9), CSng(VIEWY(4) + (VIEWY(7) - VIEWY(4)) * 0.7), CSng(VIEWX(3) + 5), CSng(VIEWY(7)))
			.DrawBezier(Pens.Black, CSng(VIEWX(3) + 5), CSng(VIEWY(7)), CSng(VIEWX(3) + 5 + (VIEWX(6) - 5 - VIEWX(3) + 5) * 0.7), CSng(VIEWY(7) + (VIEWY(8) - VIEWY(7)) * 0.16), CSng(VIEWX(3) + 5 + (VIEWX(6) - 5 - VIEWX(3) + 5) * 0.9), CSng(VIEWY(7) + (VIEWY(8) - VIEWY(7)) * 0.7), CSng(VIEWX(6) - 5), CSng(VIEWY(8)))
			.DrawBezier(Pens.Black, VIEWX(8), CSng(VIEWY(6)), CSng(VIEWX(8) - (VIEWX(8) - VIEWX(6) + 5) * 0.6), CSng(VIEWY(6) + (VIEWY(8) - VIEWY(6)) * 0.16), CSng(VIEWX(8) - (VIEWX(8) - VIEWX(6) + 5) * 0.9), CSng(VIEWY(6) + (VIEWY(8) - VIEWY(6)) * 0.7), CSng(VIEWX(6) + 5), CSng(VIEWY(8)))
			' 16 diagonal hatch strokes, each 4px wide, run along the ground from x=110 to x=174.
			For I = 0 To 15
				.DrawLine(Pens.Black, VIEWX(1) + 10 + I * 4, VIEWY(1) + 8, VIEWX(1) + 10 + (I + 1) * 4, VIEWY(1))
			Next I
			
			' 141 strokes hatch the base line from x=110 to x=674.
			For I = 0 To 140
				.DrawLine(Pens.Black, VIEWX(1) + 10 + I * 4, VIEWY(0) + 8, VIEWX(1) + 10 + (I + 1) * 4, VIEWY(0))
			Next I
			' X1 and Y1 are reused here as the arrowhead half-width and length.
			X1 = 2
			Y1 = 4
			' Double-headed dimension arrows: GL at x=180, S at x=660 between VIEWY(2) and
			' VIEWY(6), and H at x=680 down to the base.
			.DrawLine(Pens.Black, VIEWX(2), VIEWY(1), VIEWX(2), VIEWY(2))
			.DrawLine(Pens.Black, VIEWX(2), VIEWY(1), VIEWX(2) - X1, VIEWY(1) + Y1)
			.DrawLine(Pens.Black, VIEWX(2), VIEWY(1), VIEWX(2) + X1, VIEWY(1) + Y1)
			.DrawLine(Pens.Black, VIEWX(2), VIEWY(2), VIEWX(2) - X1, VIEWY(2) - Y1)
			.DrawLine(Pens.Black, VIEWX(2), VIEWY(2), VIEWX(2) + X1, VIEWY(2) - Y1)
			.DrawLine(Pens.Black, VIEWX(10), VIEWY(2), VIEWX(10), VIEWY(6))
			.DrawLine(Pens.Black, VIEWX(10), VIEWY(2), VIEWX(10) - X1, VIEWY(2) + Y1)
			.DrawLine(Pens.Black, VIEWX(10), VIEWY(2), VIEWX(10) + X1, VIEWY(2) + Y1)
			.DrawLine(Pens.Black, VIEWX(10), VIEWY(6), VIEWX(10) - X1, VIEWY(6) - Y1)
			.DrawLine(Pens.Black, VIEWX(10), VIEWY(6), VIEWX(10) + X1, VIEWY(6) - Y1)
			.DrawLine(Pens.Black, VIEWX(11), VIEWY(2), VIEWX(11), VIEWY(0))
			.DrawLine(Pens.Black, VIEWX(11), VIEWY(2), VIEWX(11) - X1, VIEWY(2) + Y1)
			.DrawLine(Pens.Black, VIEWX(11), VIEWY(2), VIEWX(11) + X1, VIEWY(2) + Y1)
			.DrawLine(Pens.Black, VIEWX(11), VIEWY(0), VIEWX(11) - X1, VIEWY(0) - Y1)
			.DrawLine(Pens.Black, VIEWX(11), VIEWY(0), VIEWX(11) + X1, VIEWY(0) - Y1)
			.DrawString("GL", FONTAP, Brushes.Black, VIEWX(2), (VIEWY(1) + VIEWY(2)) / 2 - 8, stringFormat02)
			.DrawString("S", FONTAP, Brushes.Black, VIEWX(10), (VIEWY(2) + VIEWY(6)) / 2 - 8, stringFormat02)
			.DrawString("H", FONTAP, Brushes.Black, VIEWX(11), (VIEWY(2) + VIEWY(0)) / 2 - 8, stringFormat02)
			' Each water-level marker is an inverted triangle with its tip on the level line,
			' followed by shortening lines beneath it.
			X2 = 4
			Y2 = 8
			.DrawLine(Pens.Black, VIEWX(9) - X2, VIEWY(2) - Y2, VIEWX(9) + X2, VIEWY(2) - Y2)
			.DrawLine(Pens.Black, VIEWX(9), VIEWY(2), VIEWX(9) - X2, VIEWY(2) - Y2)
			.DrawLine(Pens.Black, VIEWX(9), VIEWY(2), VIEWX(9) + X2, VIEWY(2) - Y2)
			.DrawLine(Pens.Black, VIEWX(9) - 15, VIEWY(2) + 3, VIEWX(9) + 15, VIEWY(2) + 3)
			.DrawLine(Pens.Black, VIEWX(9) - 10, VIEWY(2) + 6, VIEWX(9) + 10, VIEWY(2) + 6)
			.DrawLine(Pens.Black, VIEWX(9) - 5, VIEWY(2) + 9, VIEWX(9) + 5, VIEWY(2) + 9)
			.DrawLine(Pens.Black, VIEWX(9) - X2, VIEWY(6) - Y2, VIEWX(9) + X2, VIEWY(6) - Y2)
			.DrawLine(Pens.Black, VIEWX(9), VIEWY(6), VIEWX(9) - X2, VIEWY(6) - Y2)
			.DrawLine(Pens.Black, VIEWX(9), VIEWY(6), VIEWX(9) + X2, VIEWY(6) - Y2)
			.DrawLine(Pens.Black, VIEWX(9) - 20, VIEWY(6), VIEWX(9) + 20, VIEWY(6))
			.DrawLine(Pens.Black, VIEWX(9) - 15, VIEWY(6) + 3, VIEWX(9) + 15, VIEWY(6) + 3)
			.DrawLine(Pens.Black, VIEWX(9) - 10, VIEWY(6) + 6, VIEWX(9) + 10, VIEWY(6) + 6)
			.DrawLine(Pens.Black, VIEWX(9) - 5, VIEWY(6) + 9, VIEWX(9) + 5, VIEWY(6) + 9)
			.DrawLine(Pens.Black, VIEWX(9) - X2, VIEWY(4) - Y2, VIEWX(9) + X2, VIEWY(4) - Y2)
			.DrawLine(Pens.Black, VIEWX(9), VIEWY(4), VIEWX(9) - X2, VIEWY(4) - Y2)
			.DrawLine(Pens.Black, VIEWX(9), VIEWY(4), VIEWX(9) + X2, VIEWY(4) - Y2)
			.DrawLine(Pens.Black, VIEWX(9) - 15, VIEWY(4) + 3, VIEWX(9) + 15, VIEWY(4) + 3)
			.DrawLine(Pens.Black, VIEWX(9) - 10, VIEWY(4) + 6, VIEWX(9) + 10, VIEWY(4) + 6)
			.DrawLine(Pens.Black, VIEWX(9) - 5, VIEWY(4) + 9, VIEWX(9) + 5, VIEWY(4) + 9)
			.DrawString("初期水位", FONTAP, Brushes.Black, VIEWX(7) + 16, VIEWY(2) - 16)
			.DrawString("低下水位", FONTAP, Brushes.Black, VIEWX(9) + 16, VIEWY(6) - 16)
			O2P.Dispose() : O2B.Dispose()
		End With
	End Sub
End Class
