' Edits the shared first panel record cPanel(0) through a dialog. On load, its top cap and, for
' door panels, its knob and swing flags are copied into radio buttons, and a timer keeps the
' preview pictures in step with those buttons. OK writes the choices back and recomputes the part
' number, while Cancel leaves the record unchanged. On closing, the shared Cancel flag is set so
' the caller can tell whether the changes were accepted.
Option Explicit On

Public Class frmPanelOptions
  Dim OK As Boolean
  Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
    If Radius_TopCap.Checked = True Then
      cPanel(0).TopCap = "R"
    Else
      cPanel(0).TopCap = "L"
    End If
    ' Door flags are written only for door panels, so other panel types keep their stored values.
    If cPanel(0).Type = cPRIDALINPanel.PanelTypes.PT_Door Then
      If Door_RightSwing.Checked = True Then
        cPanel(0).DoorSwingRight = True
      Else
        cPanel(0).DoorSwingRight = False
      End If
      If Door_Knob.Checked = True Then
        cPanel(0).DoorKnob = True
      Else
        cPanel(0).DoorKnob = False
      End If
    End If
    ' The part number is rebuilt after the options are applied, because it depends on the panel's
    ' current settings.
    cPanel(0).PartNumber = FindPartNumber_Panel(cPanel(0).Type, True, cPanel(0).HeightSTR, "xx")
    OK = True
    Me.Close()
  End Sub

  Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
    OK = False
    Me.Close()
  End Sub

  Private Sub frmPanelOptions_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    ' Closing from the title bar never sets OK, so it leaves it False and Cancel becomes True, the
    ' same as the Cancel button.
    Cancel = Not OK
  End Sub
  Private Sub frmPanelOptions_Load(sender As Object, e As EventArgs) Handles Me.Load
    If cPanel(0).TopCap = "R" Then
      Radius_TopCap.Checked = True
    Else
      Linear_Topcap.Checked = True
    End If
    If cPanel(0).Type = cPRIDALINPanel.PanelTypes.PT_Door Then
      DoorSwing.Visible = True
      DoorHand.Visible = True
      If cPanel(0).DoorKnob Then
        Door_Knob.Checked = True
      Else
        Door_Lockset.Checked = True
      End If
      If cPanel(0).DoorSwingRight Then
        Door_RightSwing.Checked = True
      Else
        Door_LeftSwing.Checked = True
      End If
      ' A height of 320 shows the door option groups, while 134 shows only the top cap choice.
      Me.Height = 320
    Else
      DoorSwing.Visible = False
      DoorHand.Visible = False
      Me.Height = 134
    End If
    ' The timer starts after the radio buttons are set, so its first tick previews the loaded
    ' values.
    Timer.Enabled = True
  End Sub

  Private Sub Timer_Tick(sender As Object, e As EventArgs) Handles Timer.Tick
    If Radius_TopCap.Checked Then
      picTopCap.Image = Painted.Image
    ElseIf Linear_Topcap.Checked Then
      picTopCap.Image = Wood.Image
    End If
    If Door_Lockset.Checked Then
      picDoorHandle.Image = DoorLuck.Image
      If Door_LeftSwing.Checked Then
        picDoorSwing.Image = DoorLuckLeft.Image
      Else
        picDoorSwing.Image = DoorluckRight.Image
      End If
    ElseIf Door_Knob.Checked Then
      picDoorHandle.Image = Doorknob.Image
      If Door_RightSwing.Checked Then
        picDoorSwing.Image = DoorKnobRight.Image
      Else
        picDoorSwing.Image = DoorknobLeft.Image
      End If
    End If

    ' This block runs after the one above, so its swing image is the one shown when a swing button
    ' is checked.
    If Door_LeftSwing.Checked Then
      If Door_Lockset.Checked Then
        picDoorSwing.Image = DoorLuckLeft.Image
      Else
        picDoorSwing.Image = DoorknobLeft.Image
      End If
    ElseIf Door_RightSwing.Checked Then
      If Door_Lockset.Checked Then
        picDoorSwing.Image = DoorluckRight.Image
      Else
        picDoorSwing.Image = DoorKnobRight.Image
      End If
    End If
  End Sub
End Class
