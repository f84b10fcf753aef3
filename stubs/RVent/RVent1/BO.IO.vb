' Stand-in for the maker's RVent1 library, written from its callers in the program: the page
' kinds of a printed document (RVent1.BO.IO), which the output dialog (PrintOptionsForm.PagePlanning) plans
' into obj_DruckOptionen.SeiteDoc and the sheet renderer (Ausgabe.Output.vb) draws.
Namespace RVent1.BO
Public Module IO
    ''' <summary>Data sheet of one operating point.</summary>
    Public Const Seite_TDat As Integer = 1
    ''' <summary>Data sheet of up to two operating points.</summary>
    Public Const Seite_NPDat As Integer = 2
    ''' <summary>Characteristic curves.</summary>
    Public Const Seite_Kenn As Integer = 3
    ''' <summary>CAD data.</summary>
    Public Const Seite_CADDat As Integer = 4
    ''' <summary>Sound data.</summary>
    Public Const Seite_SDat As Integer = 5
    ''' <summary>Torque and start-up data.</summary>
    Public Const Seite_MomDat As Integer = 6
    ''' <summary>Design data.</summary>
    Public Const Seite_AusDat As Integer = 7
    ''' <summary>Prices.</summary>
    Public Const Seite_PreisDat As Integer = 8
End Module
End Namespace
