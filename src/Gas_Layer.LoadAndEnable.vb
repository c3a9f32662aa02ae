Option Compare Text
Option Explicit On

Imports System.ComponentModel
Imports Microsoft.VisualBasic.Compatibility
Imports ADSIMShared

Partial Public Class Gas_Layer
    Inherits UserControlBase

    Private Sub LoadValues()

        Try

            Dim obj As Object
            With Me
                For Each tb As TextBox In .txtOption
                    ' Each Tag holds a property name relative to the current context path, joined
                    ' with a dot.
                    obj = Flowsheet.Resolve(ControlContext.GetPath & "." & tb.Tag)
                    tb.Text = obj.Value
                Next

                For Each cbo As ComboBox In .cboOption
                    ' Index 27 lists the flowsheet's component list names instead of the valid
                    ' values of a resolved property. Clearing first means reloading does not
                    ' duplicate entries.
                    If .cboOption.GetIndex(cbo) = 27 Then
                        ' fill the list with the component list names of the flowsheet
                        cbo.Items.Clear()
                        For Each ol As Object In Flowsheet.Properties.ComponentListNames
                            cbo.Items.Add(ol)
                        Next
                        cbo.Text = ControlContext.SolidComponentList.Value
                    Else
                        obj = Flowsheet.Resolve(ControlContext.GetPath & "." & cbo.Tag)
                        General.LoadValidValues(cbo, obj)
                    End If
                Next
            End With
            obj = Nothing
        Catch
            ' Any failure in either loop stops the load, so controls after the failing one keep
            ' their previous values.
            Call General.DisplayError("LoadValues")
        End Try

    End Sub

    Private Sub EnableControls()

        Dim axial As Short
        Dim index As Short

        Try
            ' This routine handles the core logic associated with the control
            ' deciding which fields are logically accessible. Only controls
            ' that should be accessible are enabled. Care should be taken to
            ' decide what should and shouldn't be displayed. This means coupled
            ' fields should be enabled or disabled as required.
            With Me
                ' Option Compare Text makes every Like test below case-insensitive, so "Flux
                ' Limiter" also matches.
                .lblOption.Item(28).Enabled = cboOption.Item(0).Text Like "flux limiter"
                .cboOption.Item(28).Enabled = .lblOption.Item(28).Enabled

                .lblOption.Item(29).Enabled = ControlContext.Dimension.Value Like "*2-*" And ControlContext.Bed_Orientation.Value Like "*vertical*"
                .txtOption.Item(29).Enabled = .lblOption.Item(29).Enabled
                ' Options 3 and 29 are mutually exclusive. Option 3 is editable only when the 2-D
                ' vertical setting at 29 is not.
                .lblOption.Item(3).Enabled = Not .lblOption.Item(29).Enabled
                .cboOption.Item(3).Enabled = .lblOption.Item(3).Enabled

                ' A value of -1 means no axial entry was found. An empty list makes the loop run
                ' zero times and leaves it at -1.
                axial = -1
                For index = 0 To CShort(.cboOption(17).Items.Count - 1)
                    If VB6.GetItemString(.cboOption(17), index) Like "*axial*" Then
                        axial = index
                        Exit For
                    End If
                Next

                ' Option 17 offers the axial-dispersion entry only when option 3 does not end in
                ' "only". Checking axial first prevents removing a missing entry or adding a
                ' second copy on repeated calls. The list edit may raise SelectedIndexChanged and
                ' clear the text; IsInitializing keeps the handler from writing that back, and the
                ' text is put back after.
                Dim wasInitializing As Boolean = IsInitializing
                Dim kgType As String = .cboOption(17).Text
                IsInitializing = True
                If .cboOption(3).Text Like "*only" And axial > -1 Then
                    .cboOption.Item(17).Items.RemoveAt(axial)
                End If

                If Not (.cboOption(3).Text Like "*only") And axial = -1 Then
                    .cboOption.Item(17).Items.Add("Based on Axial Dispersion")
                End If
                .cboOption(17).Text = kgType
                IsInitializing = wasInitializing

                .lblOption.Item(30).Enabled = ControlContext.Dimension.Value Like "*2-*" And ControlContext.Bed_Orientation.Value Like "*vertical*"
                .cboOption.Item(30).Enabled = .lblOption.Item(30).Enabled

                ' only enable if lumped, else we have maldistribution of flow - needs plug flow regions
                .cboOption.Item(5).Enabled = Not .cboOption.Item(6).Text Like "Particle*"
                .lblOption.Item(5).Enabled = .cboOption.Item(5).Enabled

                .cboOption.Item(7).Enabled = .cboOption.Item(6).Text Like "*lumped*"
                .lblOption.Item(7).Enabled = .cboOption.Item(7).Enabled

                ' use of particle phase temperature for homogeneous models is not required
                .fraOption.Item(2).Enabled = Not (.cboOption(6).Text Like "*user*" Or .cboOption(6).Text Like "*particle*")

                ' convection and conduction are produced by a lumped rigorous treatment of heat balance
                .cboOption.Item(8).Enabled = .fraOption.Item(2).Enabled
                ' Later rules read the Enabled state set here and for frames 2 and 3, options 3,
                ' 14, 24, 30 and text 29. Reordering these statements changes the results.
                .lblOption.Item(8).Enabled = .cboOption(8).Enabled
                ' Without wildcards, Like is a whole-text match here, ignoring case only.
                .cboOption.Item(9).Enabled = .fraOption.Item(2).Enabled And .cboOption.Item(8).Text Like "estimated"
                .lblOption.Item(9).Enabled = .cboOption(9).Enabled
                ' Option 10 also requires the flowsheet to be cyclic. Cyclic.Value must convert
                ' with CBool, or the catch handler runs.
                .cboOption.Item(10).Enabled = .fraOption.Item(2).Enabled And _
                                               .cboOption.Item(6).Text Like "*lumped*" And _
                                               (.cboOption.Item(8).Text Like "estimated" Or .cboOption.Item(8).Text Like "constant") And _
                                               CBool(Flowsheet.[Global].Cyclic.Value)
                .lblOption.Item(10).Enabled = .cboOption.Item(10).Enabled

                ' check if the phase temperatures are the same for the gas and solid phases
                .fraOption.Item(3).Enabled = .cboOption.Item(6).Text Like "*particle*"
                .lblOption.Item(32).Enabled = .fraOption.Item(3).Enabled
                .txtOption.Item(32).Enabled = .lblOption.Item(32).Enabled
                .lblOption.Item(33).Enabled = .fraOption.Item(3).Enabled
                .cboOption.Item(33).Enabled = .lblOption.Item(33).Enabled

                ' estimate or constant interfacial heat exchange
                .lblOption.Item(31).Enabled = .fraOption.Item(3).Enabled Or _
                                              (.fraOption.Item(2).Enabled And .cboOption.Item(8).Text Like "*estimate*") Or _
                                              (.cboOption.Item(3).Enabled And .cboOption.Item(3).Text Like "*estimate*") Or _
                                              (.cboOption.Item(30).Enabled And .cboOption.Item(30).Text Like "*estimate*")
                .cboOption.Item(31).Enabled = .lblOption.Item(31).Enabled

                ' disable wall temperature model if the model is isothermal
                .cboOption.Item(14).Enabled = Not .cboOption.Item(13).Text Like "isothermal"
                .lblOption.Item(14).Enabled = .cboOption.Item(14).Enabled
                .cboOption.Item(15).Enabled = .cboOption.Item(14).Enabled
                .lblOption.Item(15).Enabled = .cboOption.Item(15).Enabled
                .cboOption.Item(16).Enabled = .cboOption.Item(14).Enabled
                .lblOption.Item(16).Enabled = .cboOption.Item(16).Enabled
                .lblOption.Item(36).Enabled = .cboOption.Item(14).Enabled
                .cboOption.Item(36).Enabled = .lblOption.Item(36).Enabled
                ' variable area waiting - only for one dimensional models
                ' the .txtOption.Item(29).Enabled check doesn't allow
                ' one-dimensional models for honeycombs to use the area or voidage variation.
                .cboOption.Item(17).Enabled = .cboOption.Item(13).Text Like "*gas*" Or _
                                              ((Not .cboOption.Item(13).Text Like "isothermal") And (Not .cboOption.Item(16).Text Like "constant")) Or _
                                              ((Not .cboOption.Item(13).Text Like "isothermal") And .cboOption.Item(18).Text Like "rigorous*" And .cboOption.Item(19).Text Like "estimated*" And Not .txtOption.Item(29).Enabled)
                .lblOption.Item(17).Enabled = .cboOption.Item(17).Enabled

                ' heat loss model to wall
                .cboOption.Item(18).Enabled = .cboOption.Item(14).Enabled
                .lblOption.Item(18).Enabled = .cboOption.Item(16).Enabled
                ' heat loss model based on estimated heat transfer coefficients
                .cboOption.Item(19).Enabled = .cboOption.Item(14).Enabled And .cboOption.Item(18).Text Like "rigorous"
                .lblOption.Item(19).Enabled = .cboOption.Item(19).Enabled
                .cboOption.Item(37).Enabled = Not .cboOption.Item(20).Text Like "none"
                .lblOption.Item(37).Enabled = .cboOption.Item(37).Enabled
                .cboOption.Item(21).Enabled = .cboOption.Item(20).Text Like "*homo*"
                .lblOption.Item(21).Enabled = .cboOption.Item(21).Enabled
                .txtOption.Item(22).Enabled = .cboOption.Item(21).Enabled
                .lblOption.Item(22).Enabled = .txtOption.Item(22).Enabled
                ' Option 23 is always disabled, and its label follows it.
                .cboOption.Item(23).Enabled = False
                .lblOption.Item(23).Enabled = .cboOption.Item(23).Enabled

                .cboOption.Item(24).Enabled = .cboOption.Item(20).Text Like "*hetero*"
                .lblOption.Item(24).Enabled = .cboOption.Item(24).Enabled
                .txtOption.Item(25).Enabled = .cboOption.Item(24).Enabled
                .lblOption.Item(25).Enabled = .txtOption.Item(25).Enabled
                ' inter-phase diffusion and temperature gradients
                .cboOption.Item(26).Enabled = .cboOption.Item(24).Enabled
                .lblOption.Item(26).Enabled = .cboOption.Item(26).Enabled
                ' computes inter-phase transfer coefficients and area density
                .cboOption.Item(27).Enabled = .cboOption.Item(24).Enabled And .cboOption.Item(26).Text Like "yes"
                .lblOption.Item(27).Enabled = .cboOption.Item(27).Enabled

                ' Option 34 applies only when option 11 contains "I.A.S.". The periods are literal
                ' in Like.
                .lblOption.Item(34).Enabled = .cboOption.Item(11).Text Like "*I.A.S.*"
                .cboOption.Item(34).Enabled = .lblOption(34).Enabled
                .lblOption.Item(35).Enabled = .cboOption.Item(12).Text Like "partial pressure"
                .cboOption.Item(35).Enabled = .lblOption.Item(35).Enabled
            End With

        Catch
            Call General.DisplayError("EnableControls")
            Exit Sub
        End Try

    End Sub

End Class
