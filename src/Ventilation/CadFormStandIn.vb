' Stand-in until the CAD order form (MainForm2, built in another branch) is in the build: only
' its CAD list, which the accessory editor (MainForm5) reads and writes. Delete this file when
' MainForm2.vb comes in; MainForm2.vb declares the same field.
Namespace Ventilation
Partial Friend Class MainForm2
    Inherits System.Windows.Forms.Form

    Friend CadListItems() As RVent2.Obj_CADListe
End Class
End Namespace
