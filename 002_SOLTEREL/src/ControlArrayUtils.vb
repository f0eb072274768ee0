Public Class ControlArrayUtils
    ''' <summary>
    ''' A control matches when its name starts with controlName, ignoring case, and the rest is
    ''' all digits, so "Command2" gives index 2, while "Command" and "CommandX1" are skipped.
    ''' The array is typed from the last member found, so all members must share that type;
    ''' getMixedControlArray handles mixed types.
    ''' </summary>
    Public Shared Function getControlArray(frm As Form, controlName As String) As [Array]

        ' The ActiveX Control Array Equivalent for VB.Net

        ' This code works like VB6's native Control Array facility
        ' It can be used to access existing controls.

        ' Parameter 1: The form where the controls are searched (this includes any
        ' sub container controls inside the form, like a panel or group box).

        ' Parameter 2: The user-declared control name of every entry in the desired
        ' control array. The index of each member is the number that follows this name
        ' (for example Command1 followed by 0, 1, 2 ...).

        ' Return value: The array will contain elements that are the same type as
        ' the members found.

        Dim retArray As New ArrayList               ' Holds controls to be returned to caller

        Dim arrayType As Type = Nothing             ' Holds data type of returned array

        Dim ctl As Control                          ' Control being tested against desired name

        Dim index As String                         ' The index on the current control

        Dim arrayMax As Short = -1                  ' Largest index found on original

        Dim allControls As ArrayList = GatherAllControls(frm)

        ' Figure out number of elements in array

        ' Walk through all of the controls (including those inside containers)
        For Each ctl In allControls
            ' See if the control name matches (not case sensitive)
            If ctl.Name.ToLower.IndexOf(controlName.ToLower) = 0 Then
                ' Get the alleged name index
                index = ctl.Name.Substring(controlName.Length)
                ' If it is numeric...
                If IsInteger(index) Then
                    ' If it is numeric and it is bigger than any we've seen before, save it
                    If Val(index) > arrayMax Then
                        ' Val drops leading zeros, so "Command07" sets a maximum of 7, but the
                        ' lookup below then searches for "Command7". An index above 32767
                        ' makes CShort throw an OverflowException.
                        arrayMax = CShort(Val(index))
                    End If
                End If
            End If
        Next

        ' arrayMax stays -1 only when no name matched.
        If arrayMax > -1 Then

            ' If we are here, the original control has at least one member
            ' of the array on the form. The largest index of this array
            ' is stored in arrayMax. Now we can just get each member of the array, starting at
            ' 0 up to the max found.

            For index2 As Short = 0 To arrayMax
                Dim originalControl As Control                      ' A returned item
                originalControl = getControlFromName(allControls, controlName, index2)     ' Get a control from its index
                ' Missing indices are still added as Nothing so each position equals its
                ' index. For example, Command0 and Command3 give four slots, and slots 1 and 2
                ' are Nothing.
                If Not originalControl Is Nothing Then
                    ' Once we have an item, get its type so we know (in release mode)
                    ' what type of control to return the array as.
                    arrayType = originalControl.GetType
                End If
                ' Add the control into the array list
                ' The array list is generic and it may contain any type of control
                retArray.Add(originalControl)
            Next
        End If

        ' Finally, return a properly typed array to the caller
        If arrayType Is Nothing Then arrayType = GetType(Control)
        Return retArray.ToArray(arrayType)

    End Function

    ''' <summary>
    ''' Builds the list depth-first, adding each control before its children. A Form is never
    ''' added itself, but its children are always searched.
    ''' </summary>
    Public Shared Function GatherAllControls(cntrl As Control) As ArrayList
        ' This function, in itself has a recursive call. It scans itself (and itself and itself etc..
        ' or its children, grandchildren etc. using recursive calls into itself and builds and
        ' array of items at each level of the recursive call stack. This is not 2**n since the recursive
        ' calls are only made if needed.
        ' Each level returns its contribution of child items to its parent (calling level only)
        ' Build a list of controls for a form
        ' An arraylist of controls can then be searched as needed.
        Dim myControls As New ArrayList         ' The control list that this level builds

        ' The calling level passed in a control or a form. If its a control we add it to the
        ' control list at this level. If a form, we don't since (I think) it would mess up
        ' Nomal control searching (which expects to find actual controls) and properties
        ' which are just prefixed with the containers and subcontainer names. A form, for
        ' example, will never be returned as a child by a container lower in the parent chain

        If Not TypeOf cntrl Is Form Then myControls.Add(cntrl)

        ' If this level's container has children (same as if it has Controls)
        ' then process all of the controls in this level's container. For each of them
        ' see if they have children, etc... using recursion. Collect the children of each container
        ' child at this lvel in the List and return them to the calling level.

        If cntrl.HasChildren Then
            For Each child As Control In cntrl.Controls

                ' At each level of controls c, see if c  has children and
                ' add it to the list at this level
                Dim ctrls As ArrayList = GatherAllControls(child)    ' Go collect any children

                ' for each child collected above, add it to this level's list
                myControls.AddRange(ctrls)
            Next
        End If
        ' Return the list at this level to the previous caller (or the original caller)
        ' in oder to build an ever bigger list as it goes back the stack
        Return myControls
    End Function


    ''' <summary>
    ''' Same matching as getControlArray, with the separator between name and number, so "txt"
    ''' with "_" matches "txt_3" as index 3. Members may be of any control type. No match gives
    ''' an empty array.
    ''' </summary>
    Public Shared Function getMixedControlArray(frm As Form, controlName As String, Optional separator As String = "") As Control()
        ' The ActiveX Control Array Equivalent for VB.Net
        ' This procedure can be used to access existing controls.
        ' In this version, the members may be of any control type.

        ' It returns the controls found in the form that are named like the original control,
        ' optionally followed by a user-supplied separator, and ended by a number (the index).

        Dim retArray As New ArrayList               ' Holds controls to be returned to caller
        Dim ctl As Control                          ' Control being tested against desired name
        Dim index As String                         ' The index on the current control

        Dim arrayMax As Short = -1                  ' Largest index found on original

        Dim allControls As ArrayList = GatherAllControls(frm)

        For Each ctl In allControls
            If ctl.Name.ToLower.IndexOf(controlName.ToLower & separator) = 0 Then
                index = ctl.Name.Substring(controlName.Length + separator.Length)
                If IsInteger(index) Then
                    If Val(index) > arrayMax Then
                        arrayMax = CShort(Val(index))
                    End If
                End If
            End If
        Next
        If arrayMax > -1 Then
            For index2 As Short = 0 To arrayMax
                Dim originalControl As Control
                originalControl = getControlFromName(allControls, controlName & separator, index2)
                retArray.Add(originalControl)
            Next
        End If
        Return DirectCast(retArray.ToArray(GetType(Control)), Control())
    End Function

    Private Shared Function getControlFromName(ByRef frm As Form, ByVal controlName As String, ByVal index As Short) As Control
        ' Returns a control given its base name (without the index) and the index.
        controlName &= CStr(index)
        For Each ctrl As Control In frm.Controls
            If String.Compare(ctrl.Name, controlName, True) = 0 Then
                Return ctrl
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the first case-insensitive match in gathered order, so if two nested controls
    ''' share a name, the one reached first wins.
    ''' </summary>
    Private Shared Function getControlFromName(allControls As ArrayList, controlName As String, index As Short) As Control
        ' This procedure is called by the getControlArray and by the getMixedControlArray procedures.
        Dim baseName As String = controlName
        controlName &= CStr(index)
        For Each ctrl As Control In allControls
            If [String].Compare(ctrl.Name, controlName, True) = 0 Then
                Return ctrl
            End If
        Next
        For Each ctrl As Control In allControls
            If ctrl.Name.Length > baseName.Length AndAlso [String].Compare(ctrl.Name, 0, baseName, 0, baseName.Length, True) = 0 Then
                Dim digits As String = ctrl.Name.Substring(baseName.Length)
                If IsInteger(digits) AndAlso Val(digits) = index Then
                    Return ctrl
                End If
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' An empty string is rejected. Signs, spaces and decimal points also fail, so "-1" and "1
    ''' " never count as indices.
    ''' </summary>
    Private Shared Function IsInteger(Value As String) As Boolean
        If Value = "" Then Return False
        For Each ch As Char In Value
            If Not Char.IsDigit(ch) Then
                Return False
            End If
        Next
        Return True
    End Function

End Class
