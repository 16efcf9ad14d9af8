' Scores a 19×19 board held in Ists as two totals, kuro and siro, by scanning it twice: row by
' row, then column by column. In each pass, a run of empty cells (value 0) goes to the side of the
' 17–20 stone that ends it. A run at the end of a line goes to the last such stone seen, and 21
' and 22 cells move one point between the totals without ending a run. A run lying between stones
' of opposite sides stops the scan with dameExist. calcReady fires only when both passes agree;
' otherwise dameExist(0, 2) is raised.
Option Strict Off
Option Explicit On 
Friend Class TerritoryCalculator
	''' <summary>
	''' Position in the flat board array, x + y * 19, so x = 3, y = 2 gives 41.
	''' </summary>
	Dim Index As Short
	''' <summary>
	''' Running totals of the current pass; pkuro and psiro keep the row-pass totals for the final
	''' comparison.
	''' </summary>
	Dim kuro, siro, pkuro, psiro As Short
	''' <summary>
	''' gicnt is the current run of empty cells and is not cleared at a line start, so an uncredited
	''' run carries into the next line; pregicnt copies it before a stone can clear it.
	''' </summary>
	Dim gicnt, pregicnt As Short
	''' <summary>
	''' prewallImage keeps the last cell valued 17–20, used to credit a trailing run on the final
	''' line.
	''' </summary>
	Dim targImage, wallImage, prewallImage As Byte
	''' <summary>
	''' True only for an empty cell; end-of-line crediting happens only then.
	''' </summary>
	Dim cntStatus As Boolean
	
       ''' <summary>
       ''' win is 0 when kuro is larger and 1 otherwise, so a tie reports 1 with count 0.
       ''' </summary>
       Public Event calcReady(ByRef win As Short, ByRef count As Short)
       ''' <summary>
       ''' flag 0 is the row pass, 1 the column pass, with ind the empty cell just before the stone;
       ''' flag 2 with ind 0 means the passes disagreed.
       ''' </summary>
       Public Event dameExist(ByRef ind As Short, ByRef flag As Short)
	
       Public Sub Calc(ByRef frm As System.Windows.Forms.Form)

           '縦方向のカウント

           gicnt = 0
           kuro = 0
           siro = 0
           Dim x1, code, pcode As Short
           Dim y1, kind, pkind As Short
           ' Row pass: x runs fastest, so a cell's predecessor is Index - 1.
           For y1 = 0 To 18

               cntStatus = False
               For x1 = 0 To 18

                   Index = x1 + y1 * 19
                   targImage = Ists(Index)

                   If targImage = 0 Then
                       cntStatus = True
                       gicnt = gicnt + 1
                       ' pcode is cleared only when a row starts empty, so a row starting with a
                       ' stone keeps pcode from the line before.
                       If x1 = 0 Then
                           pcode = 0
                       End If
                   Else
                       wallImage = targImage
                       cntStatus = False
                   End If

                   pregicnt = gicnt
                   If cntStatus = False Then
                       '石
                       If wallImage = 17 Or wallImage = 19 Then
                           ' kind 221 marks a 17–20 stone that bounds a run, with code 220 siding
                           ' with kuro and 221 with siro; kinds 222 and 223 never bound a run.
                           kind = 221
                           code = 220
                       ElseIf wallImage = 18 Or wallImage = 20 Then
                           kind = 221
                           code = 221
                       ElseIf wallImage = 21 Then
                           kind = 222
                           code = 220
                       ElseIf wallImage = 22 Then
                           kind = 223
                           code = 221
                       End If
                       '地のカウント
                       If wallImage = 17 Or wallImage = 19 Then
                           ' 21 and 22 leave gicnt untouched, so the run continues past them to
                           ' the next bounding stone.
                           kuro = kuro + gicnt
                           gicnt = 0
                       ElseIf wallImage = 21 Then
                           kuro = kuro - 1
                           siro = siro + 1
                       ElseIf wallImage = 18 Or wallImage = 20 Then
                           siro = siro + gicnt
                           gicnt = 0
                       ElseIf wallImage = 22 Then
                           siro = siro - 1
                           kuro = kuro + 1
                       End If
                       '２子攻めで石取り？
                       If (((code = 221) And (pcode = 220) And (kind < 222)) Or ((code = 220) And (pcode = 221) And (kind < 222))) And (pregicnt <> 0) Then
                           ' Example: kuro stone 17 at x=2, empty x=3, siro stone 18 at x=4; at
                           ' x=4 pcode is 220, code 221 and pregicnt 1, so the index of x=3 is
                           ' reported and the count is abandoned.
                           RaiseEvent dameExist(Index - 1, 0)
                           Exit Sub
                       End If
                       '石があったら取り込む
                       If kind < 222 Then
                           ' Only bounding stones update pcode and pkind, so the side check skips
                           ' over 21 and 22 cells.
                           prewallImage = wallImage
                           pcode = code
                           pkind = kind
                       End If
                   End If
                   '１列み終わったとき
                   If x1 = 18 And cntStatus = True Then
                       ' An empty last row leaves gicnt at 19 or more; its side then comes from
                       ' prewallImage, the last bounding stone anywhere before it.
                       If y1 = 18 And gicnt >= 19 Then
                           If prewallImage = 17 Or prewallImage = 19 Then
                               pkind = 221
                               pcode = 220
                           ElseIf prewallImage = 18 Or prewallImage = 20 Then
                               pkind = 221
                               pcode = 221
                           ElseIf prewallImage = 21 Then
                               pkind = 222
                               pcode = 220
                           ElseIf prewallImage = 22 Then
                               pkind = 223
                               pcode = 221
                           End If
                       End If
                       ' Only a side with pkind = 221 takes the trailing run. Otherwise it stays in
                       ' gicnt.
                       If pcode = 220 And pkind = 221 Then
                           kuro = kuro + gicnt
                           gicnt = 0
                           pcode = 220
                       ElseIf pcode = 221 And pkind = 221 Then
                           siro = siro + gicnt
                           gicnt = 0
                           pcode = 221
                       End If
                   End If
               Next x1
           Next y1
           pkuro = kuro
           psiro = siro

           '横の計算
           gicnt = 0
           kuro = 0
           siro = 0

           ' Column pass: y runs fastest, so the predecessor is Index - 19; crediting matches the
           ' row pass but tests code and kind instead of the raw cell value.
           For x1 = 0 To 18
               cntStatus = False
               For y1 = 0 To 18

                   Index = x1 + y1 * 19
                   targImage = Ists(Index)

                   If targImage = 0 Then
                       cntStatus = True
                       gicnt = gicnt + 1
                       If y1 = 0 Then
                           pcode = 0
                       End If
                   Else
                       wallImage = targImage
                       cntStatus = False
                   End If

                   pregicnt = gicnt
                   If cntStatus = False Then
                       If wallImage = 17 Or wallImage = 19 Then
                           kind = 221
                           code = 220
                       ElseIf wallImage = 18 Or wallImage = 20 Then
                           kind = 221
                           code = 221
                       ElseIf wallImage = 21 Then
                           kind = 222
                           code = 220
                       ElseIf wallImage = 22 Then
                           kind = 223
                           code = 221
                       End If
                       If code = 220 And kind = 221 Then
                           kuro = kuro + gicnt
                           gicnt = 0
                       ElseIf code = 220 And kind = 222 Then
                           kuro = kuro - 1
                           siro = siro + 1
                       ElseIf code = 221 And kind = 221 Then
                           siro = siro + gicnt
                           gicnt = 0
                       ElseIf code = 221 And kind = 223 Then
                           siro = siro - 1
                           kuro = kuro + 1

                       End If
                       If (((code = 221) And (pcode = 220) And (kind < 222)) Or ((code = 220) And (pcode = 221) And (kind < 222))) And (pregicnt <> 0) Then
                           RaiseEvent dameExist(Index - 19, 1)
                           Exit Sub
                       End If
                       If kind < 222 Then
                           prewallImage = wallImage
                           pcode = code
                           pkind = kind
                       End If
                   End If
                   If y1 = 18 And cntStatus = True Then
                       If x1 = 18 And gicnt >= 19 Then
                           If prewallImage = 17 Or prewallImage = 19 Then
                               pkind = 221
                               pcode = 220
                           ElseIf prewallImage = 18 Or prewallImage = 20 Then
                               pkind = 221
                               pcode = 221
                           ElseIf prewallImage = 21 Then
                               pkind = 222
                               pcode = 220
                           ElseIf prewallImage = 22 Then
                               pkind = 223
                               pcode = 221
                           End If
                       End If
                       If pcode = 220 And pkind = 221 Then
                           kuro = kuro + gicnt
                           gicnt = 0
                           pcode = 220
                       ElseIf pcode = 221 And pkind = 221 Then
                           siro = siro + gicnt
                           gicnt = 0
                           pcode = 221
                       End If
                   End If
               Next y1
           Next x1
           ' Example: rows giving 40 and 35 and columns giving 40 and 35 raise calcReady(0, 5);
           ' any difference between passes raises dameExist(0, 2).
           If pkuro = kuro And psiro = siro Then
               If kuro > siro Then
                   RaiseEvent calcReady(0, kuro - siro)
               Else
                   RaiseEvent calcReady(1, siro - kuro)
               End If
           Else
               RaiseEvent dameExist(0, 2)
           End If
       End Sub
End Class
