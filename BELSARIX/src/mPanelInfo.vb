''' <summary>
''' Converts panel heights, panel types and locations between their enum values and the strings used
''' for them, and builds panel part-number strings from a height and a width. The part-number
''' functions read the door knob, door swing and top cap settings from cPanel(0), and the stack-on
''' total reads cPanel(1) and cPanel(2), so those entries must be filled before any of these calls.
''' Height strings have two digits with a leading zero, except "0". The two height converters are
''' inverses for every listed value.
''' </summary>
Module mPanelInfo

    ''' <summary>
    ''' Any unlisted enum value falls back to "0", the same string as PH_0, so converting it back
    ''' with ConvertPanelHeight_STR_PH gives PH_0.
    ''' </summary>
    Public Function ConvertPanelHeight_PH_STR(ByVal PanelHeight As cPRIDALINPanel.PanelHeights) As String
        Select Case PanelHeight
            Case cPRIDALINPanel.PanelHeights.PH_0
                Return "0"
            Case cPRIDALINPanel.PanelHeights.PH_2
                Return "02"
            Case cPRIDALINPanel.PanelHeights.PH_8
                Return "08"
            Case cPRIDALINPanel.PanelHeights.PH_16
                Return "16"
            Case cPRIDALINPanel.PanelHeights.PH_24
                Return "24"
            Case cPRIDALINPanel.PanelHeights.PH_34
                Return "34"
            Case cPRIDALINPanel.PanelHeights.PH_42
                Return "42"
            Case cPRIDALINPanel.PanelHeights.PH_50
                Return "50"
            Case cPRIDALINPanel.PanelHeights.PH_58
                Return "58"
            Case cPRIDALINPanel.PanelHeights.PH_66
                Return "66"
            Case cPRIDALINPanel.PanelHeights.PH_82
                Return "82"
            Case Else
                Return "0"
        End Select
    End Function

    ''' <summary>
    ''' Matching is exact: "8" without its leading zero, " 16" with a space, or any unlisted string
    ''' matches no case, and the function then returns the default value of PanelHeights.
    ''' </summary>
    Public Function ConvertPanelHeight_STR_PH(ByVal PanelHeight As String) As cPRIDALINPanel.PanelHeights
        Select Case PanelHeight
            Case "0"
                Return cPRIDALINPanel.PanelHeights.PH_0
            Case "02"
                Return cPRIDALINPanel.PanelHeights.PH_2
            Case "08"
                Return cPRIDALINPanel.PanelHeights.PH_8
            Case "16"
                Return cPRIDALINPanel.PanelHeights.PH_16
            Case "24"
                Return cPRIDALINPanel.PanelHeights.PH_24
            Case "34"
                Return cPRIDALINPanel.PanelHeights.PH_34
            Case "42"
                Return cPRIDALINPanel.PanelHeights.PH_42
            Case "50"
                Return cPRIDALINPanel.PanelHeights.PH_50
            Case "58"
                Return cPRIDALINPanel.PanelHeights.PH_58
            Case "66"
                Return cPRIDALINPanel.PanelHeights.PH_66
            Case "82"
                Return cPRIDALINPanel.PanelHeights.PH_82
        End Select
    End Function

    ''' <summary>
    ''' Only "0", "1" and "2" are recognised; any other string, including an empty one, returns the
    ''' default value of PanelTypes.
    ''' </summary>
    Public Function ConvertPanelType_STR_PT(ByVal PanelType As String) As cPRIDALINPanel.PanelTypes
        Select Case PanelType
            Case "0"
                Return cPRIDALINPanel.PanelTypes.PT_Standard
            Case "1"
                Return cPRIDALINPanel.PanelTypes.PT_Door
            Case "2"
                Return cPRIDALINPanel.PanelTypes.PT_StackOn
        End Select
    End Function

    Public Function ConvertLocation_STR_PL(ByVal PanelLocation As String) As DragButton.PBDragButton.PanelLocations
        ' Matching is case-insensitive and accepts either the word or the digit. Anything else,
        ' including an empty string, maps to UNKNOWN.
        Select Case UCase(PanelLocation)
            Case "INSIDE", "2"
                Return DragButton.PBDragButton.PanelLocations.INSIDE
            Case "OUTSIDE", "1"
                Return DragButton.PBDragButton.PanelLocations.OUTSIDE
            Case Else
                Return DragButton.PBDragButton.PanelLocations.UNKNOWN
        End Select
    End Function

    ''' <summary>
    ''' Uses "K" when cPanel(0).DoorKnob is set and "L" otherwise. For example, a set knob gives
    ''' "P-MXK".
    ''' </summary>
    Public Function AdditionalPN_Door() As String
        Dim OpenLocation As String
        If cPanel(0).DoorKnob = True Then
            OpenLocation = "K"
        Else
            OpenLocation = "L"
        End If
        AdditionalPN_Door = "P-MX" & OpenLocation
    End Function

    ''' <summary>
    ''' The result is prefix, door side, height and width joined with no separators. For example, a
    ''' door base frame with DoorSwingRight set, TopCap "R", height "82" and width "36" gives
    ''' "P-M2DR" &amp; "R" &amp; "82" &amp; "36" = "P-M2DRR8236".
    ''' </summary>
    Public Function FindPartNumber_Panel(ByVal TheFrameType As cPRIDALINPanel.PanelTypes, ByVal BaseFrame As Boolean, ByVal TheHeight As String, ByVal TheWidth As String) As String
        Dim OpenLocation As String
        OpenLocation = ""
        If BaseFrame = True Then
            ' Only door base frames get a swing letter; a standard frame keeps OpenLocation empty,
            ' and its part number does not use it.
            If TheFrameType = cPRIDALINPanel.PanelTypes.PT_Door Then
                If cPanel(0).DoorSwingRight = True Then
                    OpenLocation = "R"
                Else
                    OpenLocation = "L"
                End If
            End If
            Select Case (TheFrameType)
                Case cPRIDALINPanel.PanelTypes.PT_Standard
                    ' Any TopCap value other than "R", including an empty one, takes the "P-MLFR"
                    ' branch.
                    If cPanel(0).TopCap = "R" Then
                        'TopCap = "R"
                        Return "P-M2FR" & TheHeight & TheWidth
                    Else
                        'TopCap = "L"
                        Return "P-MLFR" & TheHeight & TheWidth
                    End If
                Case cPRIDALINPanel.PanelTypes.PT_Door
                    If cPanel(0).TopCap = "R" Then
                        'TopCap = "R"
                        Return "P-M2DR" & OpenLocation & TheHeight & TheWidth
                    Else
                        'TopCap = "L"
                        Return "P-MLDR" & OpenLocation & TheHeight & TheWidth
                    End If
            End Select
        Else
            ' Non-base frames get this prefix whatever TheFrameType is.
            Return "P-M2BT" & TheHeight & TheWidth
        End If

        ' Reached only for a base frame whose type is neither Standard nor Door, such as
        ' PT_StackOn.
        Return ""
    End Function

    'This function adds the stack heights together.
    Public Function Find_TotalHeight_StackOnsSTR() As String
        ' Both heights must be numeric strings or CShort throws. "16" + "24" gives "40", and "02"
        ' + "08" gives "10" with no zero padding.
        Dim TheTotalHeight As Short
        ' If the sum falls outside the Short range, the addition throws an OverflowException.
        TheTotalHeight = CShort(cPanel(1).HeightSTR) + CShort(cPanel(2).HeightSTR)
        ' Assigning the Short to the String result converts it to plain decimal text, which is why
        ' no zero padding is kept.
        Find_TotalHeight_StackOnsSTR = TheTotalHeight
    End Function

    ''' <summary>
    ''' Unlike ConvertPanelType_STR_PT, which takes "0", "1" and "2", this returns display labels,
    ''' and an unlisted value gives "".
    ''' </summary>
    Public Function ConvertPanelType_PT_STR(ByVal PT As cPRIDALINPanel.PanelTypes) As String
        Select Case PT
            Case cPRIDALINPanel.PanelTypes.PT_Door
                Return "Door Frame"
            Case cPRIDALINPanel.PanelTypes.PT_StackOn
                Return "Stack On Frame"
            Case cPRIDALINPanel.PanelTypes.PT_Standard
                Return "Base Panel Frame"
            Case Else
                Return ""
        End Select
    End Function


End Module
