Imports System.Runtime.InteropServices
Imports ADSIMShared.General

''' <summary>
'''     Classe abstract base per le ADSUserControlsXXXX.
'''     Standardizza la proprietà ControlContext.
'''     E permette la chiamata di una eventuale classe di Help
'''     in modo trasparente a ogni ADSUserControl.
''' </summary>
Public Class UserControlBase
    Inherits UserControl


#Region "   VARIABLES"

    ' Gestisce l'Help.
    Protected Const strHelpFile As String = "adslibref"
    Protected Const strHelpWin As String = "ref"

    ' Nuova variabile per controllo contesto.
    Private m_ControlContext As Object
    ' Variabile di stato: indica che sono in inizializzazione
    ' Non vanno scatenati gli eventi.
    Protected IsInitializing As Boolean
    ' Per recupero automatico variabili utilizzate spesso
    ' e non recuperabili dal control context.
    Protected Simulation As Object
    Protected Application As Object
    Protected Flowsheet As Object

#End Region


    Private bUserControl_Show_Done As Boolean = False

#Region " Public Members "

    ''' <summary>
    '''     Punta internamente al Component Control Context, e richiama le proprie virtual
    '''     quando il Context è completamente impostato.
    ''' </summary>
    Public Property ControlContext() As Object
        Get
            Return m_ControlContext
        End Get
        Set(ByVal value As Object)
            m_ControlContext = value
            If Not m_ControlContext Is Nothing Then
                ' Impostazione componente.
                Application = ControlContext.Application
                ' Each reference is read from the previous one, so Application must be set before
                ' Simulation, and Simulation before Flowsheet.
                Simulation = Application.Simulation
                Flowsheet = Simulation.Flowsheet

                ' Imposto il Component Control Context della Usercontrol.
                If Not bUserControl_Show_Done Then
                    ' UserControl_Show runs at most once with a context, from whichever happens first,
                    ' context assignment or becoming visible with one; later assignments only refresh
                    ' the cached references.
                    UserControl_Show()
                    bUserControl_Show_Done = True
                End If
            Else
                ' Reset delle cariabili.
                Application = Nothing
                Simulation = Nothing
                Flowsheet = Nothing
            End If
        End Set
    End Property

#End Region

#Region " Protected Members "

    ''' <summary>
    ''' Derived panels override this to open their own help topic.
    ''' </summary>
    Protected Overridable ReadOnly Property HelpID() As Integer
        Get
            Return 755
        End Get
    End Property

#End Region

    Protected Overridable Sub UserControl_Show()
    End Sub

    Protected Overridable Sub UserControl_Terminate()
        ' Pulizia variabili.
        Flowsheet = Nothing
        Simulation = Nothing
        Application = Nothing
    End Sub

    Public Overridable Sub OpenHelp()
        Try
            ' Any failure of the help call is reported here and never reaches the caller.
            CallHelp2(ControlContext, strHelpFile, HelpID, strHelpWin)
        Catch
            DisplayError("OpenHelp")
        End Try
    End Sub

    Private Sub UserControlBase_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            ' If the control is shown before a context is assigned, UserControl_Show runs with
            ' ControlContext still Nothing, so overrides must allow for that; it runs again when the
            ' context comes.
            If Not bUserControl_Show_Done Then
                UserControl_Show()
                bUserControl_Show_Done = Not ControlContext Is Nothing
            End If
        End If
    End Sub
End Class
