' Handles the multiplexer-address pickers, the setup-name box and the T1 threshold display, all
' through fields shared across the form. Each picker handler follows the same steps. It records
' the slot's previous address in oldtmpMPX and puts the new choice in tmpMPX, with "-" mapped to
' 16. It sets MPXslot, calls CheckMPX, and then stores and redisplays whatever value tmpMPX then
' holds before calling CopyMPX. The name handler packs up to eight characters into
' confblock(95..99), and the two Reassign routines decode confblock(17) into the T1 controls.
Imports System.IO            '// access file (save/load)
Imports System.IO.Ports      '// access COM ports


Partial Public Class frmUSB
  Inherits System.Windows.Forms.Form


  ''' <summary>
  ''' oldtmpMPX, tmpMPX and MPXslot must all be set before CheckMPX runs, because it reads them as
  ''' fields and not as arguments; the nine handlers below repeat this order for slots 7 to 15.
  ''' </summary>
  Private Sub MPXibec_SelectedIndexChanged(sender As Object, e As EventArgs) Handles MPXibec.SelectedIndexChanged
    oldtmpMPX = MPXaddr(6)
    If MPXibec.Text = "-" Then
      tmpMPX = 16
    Else
      tmpMPX = CInt(Val(MPXibec.Text))
    End If
    MPXslot = 6
    Call CheckMPX()
    ' Stores tmpMPX as it stands after CheckMPX, not the picked text, so the combo is rewritten
    ' from that value below.
    MPXaddr(6) = tmpMPX
    If tmpMPX = 16 Then
      MPXibec.Text = "-"
    Else
      MPXibec.Text = tmpMPX.ToString
    End If
    Call CopyMPX()
  End Sub
  Private Sub MPXTHR_SelectedIndexChanged(sender As Object, e As EventArgs) Handles MPXTHR.SelectedIndexChanged
    oldtmpMPX = MPXaddr(7)
    If MPXTHR.Text = "-" Then
      tmpMPX = 16
    Else
      tmpMPX = CInt(Val(MPXTHR.Text))
    End If
    MPXslot = 7
    Call CheckMPX()
    MPXaddr(7) = tmpMPX
    If tmpMPX = 16 Then
      MPXTHR.Text = "-"
    Else
      MPXTHR.Text = tmpMPX.ToString
    End If
    Call CopyMPX()
  End Sub
  Private Sub MPXPWM_SelectedIndexChanged(sender As Object, e As EventArgs) Handles MPXPWM.SelectedIndexChanged
    oldtmpMPX = MPXaddr(8)
    If MPXPWM.Text = "-" Then
      tmpMPX = 16
    Else
      tmpMPX = CInt(Val(MPXPWM.Text))
    End If
    MPXslot = 8
    Call CheckMPX()
    MPXaddr(8) = tmpMPX
    If tmpMPX = 16 Then
      MPXPWM.Text = "-"
    Else
      MPXPWM.Text = tmpMPX.ToString
    End If
    Call CopyMPX()
  End Sub
  Private Sub MPXrpmM_SelectedIndexChanged(sender As Object, e As EventArgs) Handles MPXrpmM.SelectedIndexChanged
    oldtmpMPX = MPXaddr(9)
    If MPXrpmM.Text = "-" Then
      tmpMPX = 16
    Else
      tmpMPX = CInt(Val(MPXrpmM.Text))
    End If
    MPXslot = 9
    Call CheckMPX()
    MPXaddr(9) = tmpMPX
    If tmpMPX = 16 Then
      MPXrpmM.Text = "-"
    Else
      MPXrpmM.Text = tmpMPX.ToString
    End If
    Call CopyMPX()
  End Sub
  Private Sub MPXerpm_SelectedIndexChanged(sender As Object, e As EventArgs) Handles MPXerpm.SelectedIndexChanged
    oldtmpMPX = MPXaddr(10)
    If MPXerpm.Text = "-" Then
      tmpMPX = 16
    Else
      tmpMPX = CInt(Val(MPXerpm.Text))
    End If
    MPXslot = 10
    Call CheckMPX()
    MPXaddr(10) = tmpMPX
    If tmpMPX = 16 Then
      MPXerpm.Text = "-"
    Else
      MPXerpm.Text = tmpMPX.ToString
    End If
    Call CopyMPX()
  End Sub
  Private Sub MPXt1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles MPXt1.SelectedIndexChanged
    oldtmpMPX = MPXaddr(11)
    If MPXt1.Text = "-" Then
      tmpMPX = 16
    Else
      tmpMPX = CInt(Val(MPXt1.Text))
    End If
    MPXslot = 11
    Call CheckMPX()
    MPXaddr(11) = tmpMPX
    If tmpMPX = 16 Then
      MPXt1.Text = "-"
    Else
      MPXt1.Text = tmpMPX.ToString
    End If
    Call CopyMPX()
  End Sub
  Private Sub MPXt2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles MPXt2.SelectedIndexChanged
    oldtmpMPX = MPXaddr(12)
    If MPXt2.Text = "-" Then
      tmpMPX = 16
    Else
      tmpMPX = CInt(Val(MPXt2.Text))
    End If
    MPXslot = 12
    Call CheckMPX()
    MPXaddr(12) = tmpMPX
    If tmpMPX = 16 Then
      MPXt2.Text = "-"
    Else
      MPXt2.Text = tmpMPX.ToString
    End If
    Call CopyMPX()
  End Sub
  Private Sub MPXt3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles MPXt3.SelectedIndexChanged
    oldtmpMPX = MPXaddr(13)
    If MPXt3.Text = "-" Then
      tmpMPX = 16
    Else
      tmpMPX = CInt(Val(MPXt3.Text))
    End If
    MPXslot = 13
    Call CheckMPX()
    MPXaddr(13) = tmpMPX
    If tmpMPX = 16 Then
      MPXt3.Text = "-"
    Else
      MPXt3.Text = tmpMPX.ToString
    End If
    Call CopyMPX()
  End Sub
  Private Sub MPXt4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles MPXt4.SelectedIndexChanged
    oldtmpMPX = MPXaddr(14)
    If MPXt4.Text = "-" Then
      tmpMPX = 16
    Else
      tmpMPX = CInt(Val(MPXt4.Text))
    End If
    MPXslot = 14
    Call CheckMPX()
    MPXaddr(14) = tmpMPX
    If tmpMPX = 16 Then
      MPXt4.Text = "-"
    Else
      MPXt4.Text = tmpMPX.ToString
    End If
    Call CopyMPX()
  End Sub
  Private Sub MPXt5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles MPXt5.SelectedIndexChanged
    oldtmpMPX = MPXaddr(15)
    If MPXt5.Text = "-" Then
      tmpMPX = 16
    Else
      tmpMPX = CInt(Val(MPXt5.Text))
    End If
    MPXslot = 15
    Call CheckMPX()
    MPXaddr(15) = tmpMPX
    If tmpMPX = 16 Then
      MPXt5.Text = "-"
    Else
      MPXt5.Text = tmpMPX.ToString
    End If
    Call CopyMPX()
  End Sub
  ''' <summary>
  ''' Uses the system's default ANSI code page, so the byte count can differ from the character
  ''' count for characters outside it.
  ''' </summary>
  Public Function TextStringToByteArray(ByRef str As String) As Byte()
    Dim enc As System.Text.Encoding = System.Text.Encoding.Default
    Return enc.GetBytes(str)
  End Function
  Private Sub SnameTextbox_TextChanged(sender As Object, e As EventArgs) Handles SnameTextbox.TextChanged
    ' Pads the name to eight characters; a name longer than eight becomes all spaces here.
    Select Case SnameTextbox.Text.Length
      Case 0
        setupname = "        "
      Case 1
        setupname = SnameTextbox.Text & "       "
      Case 2
        setupname = SnameTextbox.Text & "      "
      Case 3
        setupname = SnameTextbox.Text & "     "
      Case 4
        setupname = SnameTextbox.Text & "    "
      Case 5
        setupname = SnameTextbox.Text & "   "
      Case 6
        setupname = SnameTextbox.Text & "  "
      Case 7
        setupname = SnameTextbox.Text & " "
      Case 8
        setupname = SnameTextbox.Text
      Case Else
        setupname = "        "
    End Select

    Dim testbytes() As Byte = TextStringToByteArray(setupname)
    Dim i As UShort

    ' Overwrites the padding positions with zero bytes, so "AB" becomes 65,66,0,0,0,0,0,0; when
    ' the length is over eight the loop does not run and the spaces stay.
    For j As Integer = SnameTextbox.Text.Length To 7
      testbytes(j) = 0
    Next

    ' Stores the typed length, not the padded length, so a 12-character name stores 12 beside an
    ' all-space block.
    confblock(99) = (SnameTextbox.Text.Length And 255)

    i = 0
    ' Packs two bytes per word with the first byte high: "AB" gives confblock(95) = 65*256+66 =
    ' 16706 and confblock(96..98) = 0.
    For j As Integer = 0 To 3
      confblock(95 + j) = (testbytes(i) * 256 + testbytes(i + 1))
      i = i + 2
    Next
  End Sub

  ''' <summary>
  ''' confblock(17) keeps the magnitude in bits 0-7, the less-than flag in bit 8 and the sign in bit
  ''' 15; for example &amp;H8119 gives 25, T1lt checked, and -25.
  ''' </summary>
  Private Sub ReassignT1toActive()
    Lt1Max = (confblock(17)) And &HFF
    Lt1Min = ((confblock(17) >> 8) And &H1)
    Lt1Sign = ((confblock(17) >> 8) And &H80)

    If Lt1Min > 0 Then
      T1lt.Checked = True
    Else
      T1gt.Checked = True
    End If
    Dim outpDegL As Int16
    ' Lt1Sign is either 0 or &H80, and any nonzero value counts as True.
    If Lt1Sign Then
      outpDegL = Lt1Max * -1
    Else
      outpDegL = Lt1Max
    End If
    ' Clamps to -39..126, and Maximum is set before Value so the assignment stays inside the
    ' range.
    If outpDegL > 126 Then outpDegL = 126
    T1select.Maximum = 126
    If outpDegL < -39 Then outpDegL = -39
    T1select.Value = outpDegL
    Lhightemp.Visible = False
  End Sub
  ''' <summary>
  ''' Like the routine above, but a positive threshold is rebuilt from lt1MaxlastPT instead of the
  ''' low byte of confblock(17).
  ''' </summary>
  Private Sub ReassignT1toPT1000()
    Dim Lt1Nar As UShort
    Lt1Max = (confblock(17)) And &HFF
    Lt1Min = ((confblock(17) >> 8) And &H1)
    Lt1Sign = ((confblock(17) >> 8) And &H80)

    If Lt1Min > 0 Then
      T1lt.Checked = True
    Else
      T1gt.Checked = True
    End If
    Dim outpDegL As Int16
    If Lt1Sign Then
      outpDegL = Lt1Max * -1
    Else
      outpDegL = lt1MaxlastPT
      ' Bits 9-10 give a count of 255-steps: lt1MaxlastPT = 40 with bits = 2 gives 40 + 510 = 550,
      ' capped at 800.
      Lt1Nar = (confblock(17) And &H600) >> 9
      outpDegL = outpDegL + (Lt1Nar * 255)
      If outpDegL > 800 Then outpDegL = 800
    End If
    ' Widens the range to 800 before assigning Value, so values above 126 are accepted.
    T1select.Maximum = 800
    If outpDegL < -39 Then outpDegL = -39
    T1select.Value = outpDegL
    Lhightemp.Visible = True
  End Sub

End Class
