Public Class TransPanel
    ' IMPORTANT: Declaration Of A Boolean Variable 
    Dim isPaintBackgroundComplete As Boolean

    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        ' Skipping the base paint leaves the parent's pixels under a transparent panel instead of
        ' a filled colour.
        If Me.BackColor = Color.Transparent Then
            Return
        End If
        'should call the base to paint background if we are not drawing a transparent one
        MyBase.OnPaintBackground(e)
    End Sub

    'Paint the background of the control Container 

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        ' Check For Transparent Background 
        If Me.BackColor = Color.Transparent Then

            ' Hiding and reshowing the panel raises another paint, so the flag alternates to stop
            ' that paint from repeating the parent refresh.
            If Not isPaintBackgroundComplete Then

                ' Hide the control Forcing System To Paint The Background 
                Me.Visible = False

                ' Invalidate The Rectangle On Which The Transparent Control Is Placed 
                Me.Parent.Invalidate(Me.Bounds)

                ' Update The Portion Of The Invalidated Rectangle 
                Me.Parent.Update()

                ' Again Show The Control 
                Me.Visible = True

                isPaintBackgroundComplete = True
            Else
                isPaintBackgroundComplete = False

            End If

        End If
    End Sub

    Private Sub TransPanel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
