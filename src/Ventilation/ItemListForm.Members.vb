Namespace Ventilation
Partial Friend Class ItemListForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by FanCalculator.ExportDefaults around its writes of the blade fields; nothing on the
    ''' form reads it.
    ''' </summary>
    Friend IsUpdating As Boolean

    ''' <summary>
    ''' The input checks that FanCalculator.RecalculateSettings runs before it reads the form: the
    ''' five numeric fields (speed, maximum temperature, the two blade angles, the blade count),
    ''' each as its own check does it when the field is left.
    ''' </summary>
    Friend Sub ValidateInput()
        ValidateSubtotalText(Me, EventArgs.Empty)
        ValidateDiscountText(Me, EventArgs.Empty)
        ValidateTaxText(Me, EventArgs.Empty)
        ValidateTotalText(Me, EventArgs.Empty)
        ValidateShippingText(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' The impeller types of the active fan's series and design, filled by
    ''' AppState.fillDataTableLRTyp for the motor dialog (VentilatorForm).
    ''' </summary>
    Friend LRTyp As New DataTable

    ''' <summary>The drawing scale that the motor dialog hands to its motor list; 1 = unscaled.</summary>
    Friend Massstab As Single = 1

    ''' <summary>
    ''' Writes the chosen motor's data into the fan before the motor dialog recalculates its
    ''' impeller, as the motor tab's confirm does: the shaft power from the motor's power and the
    ''' nominal torque from the motor's power over the speed.
    ''' </summary>
    Friend Sub mot_setzen(ByRef fan As RVent2.obj_Ventilator, ByVal mode As Integer)
        With fan
            .LufttechnischeDaten.PM = CDec(.Motor.Leistung)
            .LufttechnischeDaten.Pnsoll = CDec(.Motor.Leistung / InstanceHolder045.Invoke(.LufttechnischeDaten.Nb))
        End With
    End Sub

End Class
End Namespace
