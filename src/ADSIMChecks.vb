' Reconciles flowsheet-wide settings and saves or restores a block's specifications through a
' binary configuration file. BaseGlobalCheck sets the property-package tag, the model version and
' the Cyclic flag from what the flowsheet currently holds. SaveSpec collects fixed variables and
' string parameters directly under the context block and writes them after a header of application
' name, version, phase and component list. OpenSpec reads the same layout in the same order,
' rejects the file if the header does not fit the current context, then writes the values back.
' Option Compare Text makes every Like and string comparison here case-insensitive.
Option Compare Text

Imports Microsoft.VisualBasic.Compatibility
Imports ADSIMShared

Friend Module ADSIMChecks

    ''' <summary>
    ''' BaseGlobalCheck compares Global.Model_Version against this value and overwrites it when it
    ''' differs.
    ''' </summary>
    Public Const sModelVer As String = "21.0"

    'General strings
    Public Const sGasStream As String = "gas_Material_Connection"
    Public Const sGasInt As String = "gas_interaction"
    Public Const sGasFeed As String = "gas_feed"
    Public Const sGasProd As String = "gas_product"
    Public Const sGasValve As String = "gas_valve"
    ''' <summary>
    ''' The *Index constants are the shared prefixes of the stream, interaction and valve names
    ''' above them.
    ''' </summary>
    Public Const sGasIndex As String = "gas_"

    'LiquidPhase_Instream
    Public Const sLiqStream As String = "liq_Material_Connection"
    Public Const sLiqInt As String = "liq_interaction"
    Public Const sLiqValve As String = "liq_valve"
    Public Const sLiqIndex As String = "liq_"

    'General strings
    Public Const sIonStream As String = "ionx_Material_Connection"
    Public Const sIonInt As String = "ionx_interaction"
    Public Const sIonValve As String = "ionx_valve"
    Public Const sIonIndex As String = "ionx_"

    'Index component
    Public Const sChromIndex As String = "chrom_"
    Public Const sChromStream As String = "chrom_Material_Connection"
    ''' <summary>
    ''' BaseGlobalCheck matches block TypeName against this to decide whether the flowsheet is
    ''' cyclic.
    ''' </summary>
    Public Const sCycOrg As String = "Cycle_Organizer"
    Public Const sCycOrgForm As String = "Define"

    ''' <summary>
    ''' Both file dialogs use this filter, so saved and opened configurations share the .ads
    ''' extension.
    ''' </summary>
    Public Const strAdsFilter As String = "Aspen Adsorption Configuration (*.ads)|*.ads"

    Public Const sSS As String = "Steady State"
    Public Const sDyn As String = "Dynamic"

    Public Const sExt As String = "??e"
    Public Const sFilter As String = "Estimation Data (*.??e)|*.??e"

    ''' <summary>
    ''' Entries are separated by pipes; sTimeUnits below follows the same scheme, with each entry
    ''' pairing an application name and its time unit after a comma.
    ''' </summary>
    Public Const sValidApps As String = "Aspen Adsorption|Aspen Chromatography|Aspen SMB"

    Public Const sGridSpace As String = "WW"

    'model-specific parameters: TimeUnits
    Public Const sTimeUnits As String = _
        "Aspen Adsorption,seconds|Aspen Chromatography,minutes|Aspen SMB,seconds"

    Public Const sValidEstInt As String = "Gear|VSIE"

    'Index components
    Public Const sBedIndex As String = "_bed"
    Public Const sColIndex As String = "_column"
    Public Const sCCCIndex As String = "_ccc_separator"

    ''' <summary>
    ''' Runs three independent fixes against the flowsheet context; any failure outside the
    ''' property-tag section jumps to eHandler and is reported by procedure name.
    ''' </summary>
    Public Sub BaseGlobalCheck(ByRef FlowsheetContext As Object)

        On Error GoTo eHandler

        'Fix the property package tag
        Dim sGlobComp As String
        ' The global component list name is used to look up that list in Properties to see whether
        ' it is a component set.
        sGlobComp = FlowsheetContext.Componentlist.Value
        ' Errors in the property-tag block are ignored, so a missing list or property leaves the
        ' tag untouched instead of aborting the other fixes.
        On Error Resume Next
        ' A component set gets "User Procedures", anything else gets the package text; each Like
        ' test keeps an existing value that already contains "user" or "package" in any case.
        If FlowsheetContext.Properties.Componentlist(sGlobComp).IsComponentSet Then
            If Not FlowsheetContext.Global.Physical_Properties.Value Like "*user*" Then
                FlowsheetContext.Global.Physical_Properties.Value = _
                                "User Procedures"
            End If
        Else
            If Not FlowsheetContext.Global.Physical_Properties.Value Like "*package*" Then
                FlowsheetContext.Global.Physical_Properties.Value = "Physical Properties Package"
            End If
        End If
        Err.Clear()

        ' The error handler is restored before the version and Cyclic updates so their failures
        ' are reported rather than skipped.
        On Error GoTo eHandler

        'Set the Model_Version
        If Not FlowsheetContext.Global.Model_Version.Value _
            Like sModelVer Then _
                    FlowsheetContext.Global.Model_Version.Value = sModelVer

        Dim bCycOrg As Boolean
        bCycOrg = False

        'Loop through the blocks collection detect whether the cycle organizer exists
        Dim blk As Object
        ' The scan stops at the first matching block; the flowsheet counts as cyclic if any one
        ' block matches.
        For Each blk In FlowsheetContext.Blocks
            If blk.TypeName Like sCycOrg Then
                bCycOrg = True
                Exit For
            End If
        Next blk

        'Only update the Cyclic option if it is not already the correct value.  We
        'can't update it when the solver is running.
        If Not FlowsheetContext.Global.Cyclic.Value And bCycOrg _
            Then FlowsheetContext.Global.Cyclic.Value = bCycOrg
        ' Together with the previous test, Cyclic ends equal to bCycOrg, but it is assigned only
        ' when the two differ.
        If FlowsheetContext.Global.Cyclic.Value And Not bCycOrg _
            Then FlowsheetContext.Global.Cyclic.Value = bCycOrg

        Exit Sub

eHandler:
        General.DisplayError("BaseGlobalCheck")

    End Sub

    ''' <summary>
    ''' Returns True only after every header check passes and all records are applied; cancel
    ''' returns False, and each early Exit Function also returns False because the result is never
    ''' set.
    ''' </summary>
    Public Function OpenSpec(ByRef strPhase As String, ByRef cdgDialog As OpenFileDialog, ByRef oContext As Object) As Boolean

        Try

            Const strTitle As String = "Open Configuration"

            Dim i As Integer, j As Integer, n As Integer, k As Integer, nSize As Integer
            Dim sAdsComp As Object, sDumStr As String
            Dim sFileName As String, sPath As String
            Dim bFound As Boolean

            ' FileGet reads as many characters as the string already holds, so these fixed-length
            ' buffers set each field's width: 75 for names, versions and components, 10 for the
            ' phase.
            Dim strName As _
                New VB6.FixedLengthString(75)
            Dim strAppPhase As _
                New VB6.FixedLengthString(10)

            Dim VarInfo() As VarInfo
            Dim strComps() As String

            With cdgDialog
                .Title = strTitle
                .Filter = strAdsFilter
                .ShowReadOnly = False
                .CheckFileExists = True
                .CheckPathExists = True
                Dim result As DialogResult = cdgDialog.ShowDialog()
                If result <> DialogResult.Cancel Then

                    'Assign the file name (with path)
                    sFileName = .FileName

                    'Assign the parent's path
                    sPath = oContext.GetPath()

                    ' The records are 1-based; index 0 of this array and of strComps is never
                    ' used.
                    ReDim VarInfo(1)

                    'Open the file and get the info
                    i = FreeFile()
                    ' Reads must follow SaveSpec's write order exactly: name, version, phase,
                    ' component count, components, record count, records.
                    FileOpen(i, sFileName, OpenMode.Binary, OpenAccess.Read)

                    'Make sure the application name is identical
                    FileGet(i, strName.Value)
                    ' The stored name is trimmed of padding and must Like-match the running
                    ' application's name.
                    If Not (Trim(strName.Value) Like oContext.Application.Name) Then
                        MsgBox("The Saved information was created" & vbCrLf & _
                                "by a different application." & vbCrLf & vbCrLf & _
                                "Open terminated!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, strTitle)
                        FileClose(i)
                        Exit Function
                    Else
                        oContext.Application.Msg("Application: " & Trim(strName.Value))
                    End If

                    'Make sure that the application version is compatible
                    FileGet(i, strName.Value)
                    ' Only a stored version matching this literal pattern is rejected; every other
                    ' version is accepted and logged.
                    If Trim(strName.Value) Like "10.0-1" Then
                        MsgBox("The Saved information was created by a" & vbCrLf & _
                                "different version of the application." & vbCrLf & vbCrLf & _
                                "Open terminated!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, strTitle)
                        FileClose(i)
                        Exit Function
                    Else
                        oContext.Application.Msg("Application version: " & Trim(strName.Value))
                    End If

                    'Make sure that the application phase is compatible
                    FileGet(i, strAppPhase.Value)
                    ' The stored phase must appear anywhere inside strPhase, so for example a
                    ' stored "Gas" is accepted when strPhase is "Gas-Liquid".
                    If Not (strPhase Like "*" & Trim(strAppPhase.Value) & "*") Then
                        MsgBox("The Saved information was created by a" & vbCrLf & _
                                Trim(strAppPhase.Value) & " phase system." & vbCrLf & vbCrLf & _
                                "Open terminated!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, strTitle)
                        FileClose(i)
                        Exit Function
                    Else
                        oContext.Application.Msg("Phase: " & Trim(strAppPhase.Value))
                    End If

                    'Get the number of components
                    FileGet(i, n)

                    'Parses and checks the string representing the existing components
                    ReDim strComps(n)
                    ' Reading all names before checking lets the error message list the full
                    ' required set.
                    For k = 1 To n
                        FileGet(i, strName.Value)
                        strComps(k) = strName.Value
                    Next k

                    'Check that the user has the necessary components
                    For k = 1 To n

                        bFound = False
                        ' Each current component name is used as the Like pattern, and a match on
                        ' any one of them counts as found.
                        For Each sAdsComp In oContext.Componentlist.Components
                            If Trim(strComps(k)) Like sAdsComp Then bFound = True
                        Next sAdsComp
                        ' The first saved component absent from the current list stops the open,
                        ' and the message lists every saved component.
                        If bFound = False Then
                            sDumStr = ""
                            For j = 1 To n
                                sDumStr = sDumStr & " - " & Trim(strComps(j)) & vbCrLf
                            Next
                            MsgBox("The current component list does" & vbCrLf & _
                            "not contain: " & strComps(k) & vbCrLf & vbCrLf & _
                            "It must contain the following components:" & vbCrLf & _
                            sDumStr & vbCrLf & "Open terminated!", _
                            MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, strTitle)
                            FileClose(i)
                            Exit Function
                        Else
                            oContext.Application.Msg("Component " & k & ": " & Trim(strComps(k)))
                        End If

                    Next k

                    ' An empty component list still works: with n = 0 both component loops are
                    ' skipped and reading goes straight to the record count.
                    FileGet(i, nSize)
                    ReDim VarInfo(nSize)

                    For k = 1 To nSize
                        FileGet(i, VarInfo(k))
                    Next k

                    ' The file is closed before any value is applied, so the log and apply passes
                    ' below work only on the array in memory.
                    FileClose(i)

                    For k = 1 To nSize
                        With VarInfo(k)
                            If Not .IsParameter Then
                                oContext.Application.Msg("Name: " & Trim(.Name) & " / Is parameter: " & _
                                .IsParameter & " / Numerical value: " & .NumericValue & " / UOM: " & Trim(.UOM))
                            Else
                                oContext.Application.Msg("Name: " & Trim(.Name) & " / Is parameter: " & _
                                .IsParameter & " / String value: " & .StringValue)
                            End If
                        End With
                    Next k

                    oContext.Application.Msg(" ")

                    ' Records are applied in file order, and SaveSpec puts parameters first, so
                    ' parameters are written before numeric variables.
                    For k = 1 To nSize
                        With VarInfo(k)
                            ' Each saved relative name is joined to the block path, so a record
                            ' "T" under block "B1" resolves "B1.T".
                            Dim var As Object = oContext.Application.Simulation.Flowsheet.Resolve(sPath & "." & Trim(.Name))
                            If Not .IsParameter Then
                                ' Numeric values are compared and set in the saved unit of
                                ' measure, so the stored number keeps its meaning whatever units
                                ' are shown now.
                                If var.Value(Trim(.UOM)) <> .NumericValue Then
                                    var.Value(Trim(.UOM)) = .NumericValue
                                    oContext.Application.Msg("Resolved modified variable " & Trim(.Name) & " is: " & var.GetPath & " / Value: " & .NumericValue & " " & Trim(.UOM))
                                End If
                            Else
                                ' The current value serves as the Like pattern; a parameter is
                                ' assigned and logged only when it fails to match.
                                If Not Trim(.StringValue) Like var.Value Then
                                    var.Value = Trim(.StringValue)
                                    oContext.Application.Msg("Resolved modified parameter " & Trim(.Name) & " is: " & var.GetPath & " / Value: " & Trim(.StringValue))
                                End If
                            End If
                        End With
                    Next k

                    oContext.Application.Msg(" ")

                    Return True

                Else
                    'User cancel so bail!
                    Return False
                End If
            End With

        Catch

            ' Any failure, including a name that cannot be resolved, ends here and returns False.
            ' Values already written before the failure stay changed. A file left open is closed.
            FileClose()
            MsgBox("Serious error in file handling", _
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Open Configuration")
            Return False

        End Try

    End Function

    ''' <summary>
    ''' Returns True only after the file is fully written; cancel or any caught error leaves the
    ''' default False.
    ''' </summary>
    Public Function SaveSpec(ByVal strPhase As String, _
    ByVal cdgDialog As SaveFileDialog, _
    ByVal oContext As Object) As Boolean

        Try

            Const strTitle As String = "Save Configuration"

            Dim i As Integer, j As Integer, k As Integer, m As Integer, n As Integer
            Dim var As Object
            Dim vars As Object
            Dim sVar As Object
            Dim sFileName As String, sPath As String
            Dim varTemp As VarInfo
            Dim strName As _
                New VB6.FixedLengthString(75)
            Dim VarInfo() As VarInfo

            With cdgDialog
                .Title = strTitle
                .Filter = strAdsFilter
                .OverwritePrompt = True
                .CheckPathExists = True
                Dim result As DialogResult = cdgDialog.ShowDialog()
                If result <> DialogResult.Cancel Then

                    sFileName = .FileName
                    ' m counts the records kept and is also the record count written to the file.
                    m = 0
                    sPath = oContext.GetPath()
                    ReDim VarInfo(1)

                    'Note : Simulation.Flowsheet.Variables is a read-only way to retrieve the variables 
                    'of a flowsheet.
                    'So we have to call Update Variables first!
                    oContext.Application.Simulation.Flowsheet.UpdateVariables()
                    vars = oContext.Application.Simulation.Flowsheet.FindMatchingVariables(sPath & ".~")
                    For Each var In vars
                        ' Stripping the path and its dot leaves the relative name; any further dot
                        ' means a nested variable, which is skipped, so "B1.T" is kept as "T"
                        ' while "B1.Layer(1).T" is dropped.
                        If InStr(Right(var.Name, (Len(var.Name) - (Len(sPath) + 1))), ".") = 0 Then
                            ' Only algebraic or state variables whose Spec is fixed are saved,
                            ' each as its value in current units plus the unit name.
                            If Not var.IsParameter And (var.IsAlgebraicVariable Or var.IsStateVariable) Then
                                If var.Spec Like "fixed" Then
                                    m = m + 1
                                    ReDim Preserve VarInfo(m)
                                    VarInfo(m).Name = Right(var.Name, _
                                                        Len(var.Name) - (Len(sPath) + 1))
                                    VarInfo(m).IsParameter = False
                                    VarInfo(m).NumericValue = var.Value("CurrentUnits")
                                    VarInfo(m).UOM = var.Units
                                End If
                            ElseIf var.IsParameter Then
                                ' Numeric parameters fall into the empty case and are not saved;
                                ' only string parameters go on.
                                Select Case VarType(var.Value)
                                    Case VariantType.Integer, VariantType.Single, VariantType.Double, VariantType.Long
                                    Case VariantType.String
                                        ' The component list is not saved as a parameter; the
                                        ' header carries the components instead, and OpenSpec
                                        ' checks them separately.
                                        If Not var.Name Like "*componentlist*" Then
                                            m = m + 1
                                            ReDim Preserve VarInfo(m)
                                            VarInfo(m).Name = Right(var.Name, _
                                                                Len(var.Name) - (Len(sPath) + 1))
                                            VarInfo(m).IsParameter = True
                                            VarInfo(m).StringValue = var.Value
                                        End If
                                End Select
                            End If
                        End If
                    Next var
                    vars = Nothing

                    'Sort the saves so that parameters come first
                    For j = 1 To (m - 1)
                        ' Each pass finds the first parameter after position j if j holds a
                        ' variable and swaps it in; for example P = parameter, V = variable,
                        ' [V,P,V,P] becomes [P,V,V,P] and then [P,P,V,V].
                        n = j
                        k = j + 1
                        For i = k To m
                            If VarInfo(i).IsParameter And Not VarInfo(n).IsParameter Then n = i
                        Next i
                        varTemp = VarInfo(j)
                        VarInfo(j) = VarInfo(n)
                        VarInfo(n) = varTemp
                    Next j
                    ' The collected records are echoed to the message log before anything is
                    ' written.
                    For j = 1 To m
                        With VarInfo(j)
                            If Not .IsParameter Then
                                oContext.Application.Msg("Name: " & Trim(.Name) & " / Is parameter: " & _
                                .IsParameter & " / Numerical value: " & .NumericValue & " / UOM: " & Trim(.UOM))
                            Else
                                oContext.Application.Msg("Name: " & Trim(.Name) & " / Is parameter: " & _
                                .IsParameter & " / String value: " & .StringValue)
                            End If
                        End With
                    Next
                    oContext.Application.Msg(" ")

                    'Delete then save the file
                    If Dir(sFileName) <> "" Then Kill(sFileName)
                    ' The old file was deleted first because opening an existing file in Binary
                    ' mode does not truncate it, so a shorter new file would leave old bytes at
                    ' the end.
                    i = FreeFile()
                    FileOpen(i, sFileName, OpenMode.Binary, OpenAccess.Write)

                    ' Name and version go through the 75-character buffer, padding them to the
                    ' width OpenSpec reads back.
                    strName.Value = oContext.Application.Name
                    FilePut(i, strName.Value)

                    strName.Value = oContext.Application.Version
                    FilePut(i, strName.Value)

                    ' The phase is written from the caller's string, and OpenSpec reads this field
                    ' into a 10-character buffer.
                    FilePut(i, strPhase)

                    ' The count is written before the names so OpenSpec can size strComps before
                    ' reading them.
                    n = oContext.Componentlist.Components.Count
                    FilePut(i, n)

                    For Each sVar In oContext.Componentlist.Components
                        strName.Value = sVar
                        FilePut(i, strName.Value)
                    Next sVar

                    ' The record count precedes the records, matching the nSize read in OpenSpec.
                    FilePut(i, m)

                    For j = 1 To m
                        FilePut(i, VarInfo(j))
                    Next j

                    FileClose(i)
                    Return True

                End If
            End With

        Catch

            ' Nothing is returned here, so the function yields False; a file opened before the
            ' failure is not closed on this path.
            MsgBox("Serious error in file handling", _
                MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Save Configuration")

        End Try

    End Function

    ''' <summary>
    ''' One saved entry: a numeric variable uses Name, NumericValue and UOM, while a string
    ''' parameter uses Name and StringValue, with IsParameter telling them apart.
    ''' </summary>
    Private Structure VarInfo

        ''' <summary>
        ''' The name is relative to the context block, and callers Trim it on every use because
        ''' stored text carries padding.
        ''' </summary>
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=38)> _
        <VBFixedString(37)> _
        Dim Name() As Char

        ''' <summary>
        ''' Decides which value field is meaningful and drives both the parameters-first sort and
        ''' the apply branch in OpenSpec.
        ''' </summary>
        Dim IsParameter As Boolean

        ''' <summary>
        ''' Stored in the unit named by UOM, not in any fixed base unit.
        ''' </summary>
        Dim NumericValue As Double

        ''' <summary>
        ''' The unit text is passed back as the unit argument of Value when OpenSpec applies the
        ''' number.
        ''' </summary>
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=21)> _
        <VBFixedString(20)> _
        Dim UOM() As Char

        ''' <summary>
        ''' Holds the parameter's text value; it is trimmed before comparison and assignment on
        ''' load.
        ''' </summary>
        <System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=76)> _
        <VBFixedString(75)> _
        Dim StringValue() As Char

    End Structure

End Module
