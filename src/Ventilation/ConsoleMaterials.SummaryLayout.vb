' Configures the DataGridView on ItemListForm by filling a cell style obtained from it, then
' setting scroll bars, column count, selection mode, column widths, captions and per-column sort
' mode. Every number comes from PayloadReader by offset. Widths scale with
' AppState.ReferenceHeight, and captions come from AppState.Settings.capt.
Imports System.Data.Odbc
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Namespace Ventilation
Partial Module ConsoleMaterials
    Public Sub ConfigureGrid()
        Dim _Columna As Integer
        '
        Dim Celda As DataGridViewCellStyle = Sentinel090.Invoke(Cedar.Invoke(My.Forms.ItemListForm))
        '
        'Grilla
        'Configuración de Cabeceras 
        Sentinel0734.Invoke(Celda, SingletonHolder153.Evaluate())
        SelfHolder011.Invoke(Celda, Sentinel0782.Evaluate())
        ' Integers read from PayloadReader are cast to the enum each setter expects, so a bad
        ' offset yields an undefined enum value rather than an error here.
        Sentinel097.Invoke(Celda, CType(PayloadReader.ReadInt32(65292), DataGridViewContentAlignment))
        SentinelHolder083.Invoke(Celda, FontStyleProvider.Evaluate(HandleSlot128.Invoke(Cedar.Invoke(My.Forms.ItemListForm)), CType(PayloadReader.ReadInt32(65296), FontStyle)))
        ' Clearing the local drops only this reference and does not undo the settings already
        ' applied to the style.
        Celda = Nothing
        'Configuración General
        Dim _DatagridView1 As DataGridView = Cedar.Invoke(My.Forms.ItemListForm)
        InstanceHolder40.Invoke(_DatagridView1, CType(PayloadReader.ReadInt32(65300), ScrollBars))
        ColumnCountSetter.Invoke(_DatagridView1, PayloadReader.ReadInt32(65304))
        GridSelectionModeSetter.Invoke(_DatagridView1, PayloadReader.ReadInt32(65308))
        ' Each fixed width is a PayloadReader fraction times AppState.ReferenceHeight, passed
        ' through SingletonHolder1222 and then converted by CInt.
        GridColumnWidthSetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(_DatagridView1), PayloadReader.ReadInt32(65312)), CInt(SingletonHolder1222.Evaluate(PayloadReader.ReadSingle(65316) * AppState.ReferenceHeight)))
        GridColumnWidthSetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(_DatagridView1), PayloadReader.ReadInt32(65320)), CInt(SingletonHolder1222.Evaluate(PayloadReader.ReadSingle(65324) * AppState.ReferenceHeight)))
        ' Subtracts the Noble values of two columns and a scaled margin from a grid-wide figure,
        ' so this column takes what remains. For example, 600 - 100 - 200 - 0.02*1000 gives 280.
        GridColumnWidthSetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(_DatagridView1), PayloadReader.ReadInt32(65328)), CInt(SingletonHolder1222.Evaluate(SingletonHolder0992.Invoke(_DatagridView1) - Noble.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(_DatagridView1), PayloadReader.ReadInt32(65332))) - Noble.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(_DatagridView1), PayloadReader.ReadInt32(65336))) - PayloadReader.ReadSingle(65340) * AppState.ReferenceHeight))) 'Distribucion Automatica de Columnas
        GridColumnPropertySetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(_DatagridView1), PayloadReader.ReadInt32(65344)), AppState.Settings.capt(PayloadReader.ReadInt32(65348)))
        GridColumnPropertySetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(_DatagridView1), PayloadReader.ReadInt32(65352)), AppState.Settings.capt(PayloadReader.ReadInt32(65356)))
        GridColumnPropertySetter.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(_DatagridView1), PayloadReader.ReadInt32(65360)), AppState.Settings.capt(PayloadReader.ReadInt32(65364)))
        ' Cuando se hace click sobre la cabecera,la columna completa se reordena de acuerdo al contenido de cada celda
        For _Columna = PayloadReader.ReadInt32(65372) To Hawthorn.Invoke(_DatagridView1) - PayloadReader.ReadInt32(65368) Step PayloadReader.ReadInt32(65380)
            InstanceHolder0202.Invoke(Sentinel0382.Invoke(Sentinel0102.Invoke(_DatagridView1), _Columna), CType(PayloadReader.ReadInt32(65376), DataGridViewColumnSortMode))
        Next
        _DatagridView1 = Nothing

    End Sub

End Module
End Namespace
