''' <summary>
''' Lets the user pick a color scheme for the main calculator window from radio buttons in the
''' gbColor group box. Each button's click handler passes that button to ColorSet, which saves its
''' caption to EBigCalculator.BCColor, hands its BackColor and ForeColor to
''' EBigCalculator.BigCal_Color, and copies them onto the preview label. On activation, the button
''' matching the main window's current BackColor is given focus.
''' </summary>
Public Class EBCColor


    Public Sub rbColorW_Click(sender As Object, e As EventArgs) Handles rbColorW.Click
        ColorSet(Me.rbColorW)
    End Sub
    Public Sub rbColorR_Click(sender As Object, e As EventArgs) Handles rbColorR.Click
        ColorSet(Me.rbColorR)
    End Sub
    Public Sub rbColorD_Click(sender As Object, e As EventArgs) Handles rbColorD.Click
        ColorSet(Me.rbColorD)
    End Sub
    Public Sub rbColorN_Click(sender As Object, e As EventArgs) Handles rbColorN.Click
        ColorSet(Me.rbColorN)
    End Sub
    Public Sub rbColorI_Click(sender As Object, e As EventArgs) Handles rbColorI.Click
        ColorSet(Me.rbColorI)
    End Sub
    Public Sub rbColorJ_Click(sender As Object, e As EventArgs) Handles rbColorJ.Click
        ColorSet(Me.rbColorJ)
    End Sub
    Public Sub rbColorP_Click(sender As Object, e As EventArgs) Handles rbColorP.Click
        ColorSet(Me.rbColorP)
    End Sub
    Public Sub rbColorG_Click(sender As Object, e As EventArgs) Handles rbColorG.Click
        ColorSet(Me.rbColorG)
    End Sub
    Public Sub rbColorY_Click(sender As Object, e As EventArgs) Handles rbColorY.Click
        ColorSet(Me.rbColorY)
    End Sub
    Public Sub rbColorZ_Click(sender As Object, e As EventArgs) Handles rbColorZ.Click
        ColorSet(Me.rbColorZ)
    End Sub
    ''' <summary>
    ''' Reads text, BackColor and ForeColor through an Object parameter, which works only by late
    ''' binding, so any control passed in must expose those members.
    ''' </summary>
    Private Sub ColorSet(ByRef rbColor As Object)
        ' Stores the scheme number without the access-key ampersand, so "&3" is saved as "3".
        EBigCalculator.BCColor = Replace(rbColor.text, "&", "")
        Call EBigCalculator.BigCal_Color( rbColor.BackColor, rbColor.ForeColor)
        Me.lbdBCColor.BackColor = rbColor.BackColor
        Me.lbdBCColor.ForeColor = rbColor.ForeColor
    End Sub


    ''' <summary>
    ''' Closing undoes nothing, because each click has already applied its colors.
    ''' </summary>
    Private Sub btnReturn_Click(sender As Object, e As EventArgs) Handles btnReturn.Click
        Me.Close()
    End Sub


    Private Sub dBCColor_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        With Me.gbColor
            Dim at As Integer
            For at = 0 To .Controls.Count - 1
                ' Only controls whose names start with rbColor are compared, and Exit For keeps
                ' the first match in Controls order if two buttons share a BackColor.
                If Strings.Left(.Controls(at).Name, 7) = "rbColor" Then
                    ' Matches on the main window's BackColor. If no button's BackColor equals it,
                    ' nothing is selected. This runs on every activation, not only the first.
                    If EBigCalculator.BackColor = .Controls(at).BackColor Then
                        .Controls(at).Select()
                        Exit For
                    End If
                End If
            Next
        End With

    End Sub
End Class
