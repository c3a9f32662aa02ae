' A block's form that, when shown, copies the block's Model_Type onto its connected
' ionx_Material_Connection streams and then runs a flowsheet-wide check. Its buttons open a
' Cycle_Organizer block's Define form (adding the block first if none exists), this block's
' Specify or Results form, or help. All work goes through the ControlContext, Flowsheet and
' Simulation objects, and each handler resets the wait cursor whether it succeeds or fails.
Option Compare Text
Option Explicit On
Option Strict Off

Imports System.Windows.Forms

Imports ADSIMShared
Imports ADSIMShared.Constants

<System.Drawing.ToolboxBitmap(GetType(IonX_Int), "IonX_Int.ToolboxBitmap")> _
<System.Runtime.InteropServices.ProgId("SYBEREN380.IonX_Int")> _
Partial Public Class IonX_Int
#Region "Control Information Region - Do not delete or modify manually!"
#End Region


#Region "User Control Code Generated Elements"

	Protected Overrides ReadOnly Property HelpID() As Integer
		Get
			HelpID = 560
		End Get
	End Property

    Protected Overrides Sub UserControl_Show()
        ' The block path and Model_Type come from ControlContext, so nothing can run before it is
        ' set.
        If ControlContext Is Nothing Then Exit Sub
        Try
            With Me
                .Cursor = Cursors.WaitCursor


                ' Stream unit types are written first, then the global check runs on the
                ' flowsheet.
                Call UpdateStreams()
                Call ADSIMChecks.BaseGlobalCheck(Flowsheet)

                .Cursor = Cursors.Default
            End With
        Catch ex As Exception
            Call ADSIMShared.General.DisplayError("UserControl_Show")
            ' An exception skips the reset inside the Try, so the cursor is restored here.
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub OpenCycOrg()

        Try


            Dim TheBlock As Object
            Dim Found As Boolean
            Dim CurrentName As String


            Found = False
            CurrentName = ""

            ' Only the first Cycle_Organizer found is used; Exit For ignores any others.
            For Each TheBlock In Flowsheet.Blocks
                If TheBlock.TypeName Like "Cycle_Organizer" Then
                    CurrentName = TheBlock.GetPath
                    Found = True

                    Exit For
                End If
            Next

            If Not (Found) Then
                CurrentName = "Cycle_Organizer"
                ' Underscores are appended until the name is accepted, e.g. "Cycle_Organizer" then
                ' "Cycle_Organizer_" then "Cycle_Organizer__".
                Do While Not (Flowsheet.IsValidBlockName(CurrentName))
                    CurrentName = CurrentName & "_"
                    System.Windows.Forms.Application.DoEvents()
                Loop

                Flowsheet.AddBlock("Cycle_Organizer", CurrentName)
            End If

            ' Opens the Define form of either the existing or the newly added organizer.
            Simulation.LaunchFormView(CurrentName & ".Define")

        Catch ex As Exception
            Call ADSIMShared.General.DisplayError("OpenCycOrg")
        End Try
    End Sub


    'Subroutine Listing

    Private Sub UpdateStreams()

        Dim TheStream As Object
        Dim InStreamSet As Boolean
        Dim OutStreamSet As Boolean
        Dim BlockPath As String

        InStreamSet = False
        OutStreamSet = False

        BlockPath = ControlContext.GetPath

        ' Only the first inlet and the first outlet connection attached to this block are updated,
        ' and Model_Type is written only when the stored value differs.
        For	Each TheStream In  ControlContext.Application.Simulation.Flowsheet.Streams
            With TheStream
                If .TypeName Like "ionx_Material_Connection" Then
                    If .InputConnected And Not InStreamSet Then
                        ' The stream's input side is attached to this block, so the block is its
                        ' source.
                        If .InputBlockPort.Parent.GetPath Like BlockPath Then
                            If Not .Source_Unit_Type.Value Like ControlContext.Model_Type.Value Then _
                            .Source_Unit_Type.Value = ControlContext.Model_Type.Value
                            InStreamSet = True
                        End If

                    End If

                    If .OutputConnected And Not OutStreamSet Then
                        If .OutputBlockPort.Parent.GetPath Like BlockPath Then
                            If Not .Destination_Unit_Type.Value Like ControlContext.Model_Type.Value Then _
                            .Destination_Unit_Type.Value = ControlContext.Model_Type.Value
                            OutStreamSet = True
                        End If

                    End If

                    ' Stops scanning once both ends have been handled.
                    If InStreamSet And OutStreamSet Then Exit For

                End If

            End With
        Next TheStream

    End Sub




#End Region

#Region "FormHeight/FormWidth properties implementation"


	Public ReadOnly Property FormHeight() As Integer
		Get
			' The form's size is reported as the size of the main frame.
			FormHeight = fraMain.Height
		End Get
	End Property


	Public ReadOnly Property FormWidth() As Integer
		Get
			FormWidth = fraMain.Width
		End Get
	End Property

#End Region

    'Window events

    Private Sub cmdMain_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMain.Click
        ' Position in the button array: 0 opens the organizer, 1 Specify, 2 Results, 3 help.
        Dim Index As Short = cmdMain.GetIndex(eventSender)
        Try
            With Me

                .Cursor = Cursors.WaitCursor

                Select Case Index
                    Case 0
                        Call OpenCycOrg()

                    Case 1 'Specification
                        Simulation.LaunchFormView(ControlContext.GetPath & ".Specify")

                    Case 2 'Results
                        Simulation.LaunchFormView(ControlContext.GetPath & ".Results")


                    Case 3
                        Call OpenHelp()
                End Select

                .Cursor = Cursors.Default

            End With
        Catch ex As Exception
            Call ADSIMShared.General.DisplayError("cmdMain_Click")

            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub IonX_Int_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize

    End Sub
End Class
