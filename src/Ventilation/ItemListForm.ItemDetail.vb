' Handles a mouse-up on an item control by reading an object from the sender and deriving three
' values from it, then passes them to ArrangeVariants on the default ImpellerVariantsForm
' instance. After a gate on a value taken from the mouse event, three separate If chains run in
' order: one picks the resource string Atd, one computes PERIODO and one computes LARGO_HR.
' PERIODO and LARGO_HR both start from sums of values read from the form itself and from three
' objects reached through Talon, Sentinel072 and SelfHolder075. The same six resource values that
' select the weighted PERIODO branches also select the plain LARGO_HR sum.
Namespace Ventilation
Partial Friend Class ItemListForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' There is no Handles clause, so this runs only when wired with AddHandler or called directly.
    ''' The sender must yield the object whose values drive all three results.
    ''' </summary>
    Private Sub HandleMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Set to the resource string of the first classification test that matches.
        Dim Atd As String
        ' Integer built from the form-side Fennel2 sum combined with two of the item's own values.
        Dim PERIODO As Integer
        ' Integer built from the form-side SingletonHolder0412 sum, combined with one item value
        ' for some items only.
        Dim LARGO_HR As Integer

        ' Nothing happens unless the value SingletonHolder040 derives from the event equals the
        ' integer read from PayloadReader. Any other mouse-up falls through without effect.
        If SingletonHolder040.GetButton(e) = PayloadReader.ReadInt32(38232) Then
            ' Fetched once from sender and reused for every value lookup below.
            Dim objeto = ObjectValueGetter.Invoke(sender)
            ' Each test reads the same value of objeto through SentinelHolder005, using resource
            ' key 21751 and an unfilled Object array whose length comes from PayloadReader. It
            ' then compares that value with a resource string. The lookup is repeated for every
            ' test rather than cached. Branch order matters because the first match wins.
            If StringHelper.Invoke(SentinelHolder005.Invoke(objeto, Nothing, TextResources.GetResource(21751), New Object(PayloadReader.ReadInt32(38236) - 1) {}, Nothing, Nothing, Nothing), TextResources.GetResource(7181), PayloadReader.ReadInt32(38240) <> 0) Then
                Atd = TextResources.GetResource(21760)
            ElseIf StringHelper.Invoke(SentinelHolder005.Invoke(objeto, Nothing, TextResources.GetResource(21751), New Object(PayloadReader.ReadInt32(38244) - 1) {}, Nothing, Nothing, Nothing), TextResources.GetResource(7329), PayloadReader.ReadInt32(38248) <> 0) Then
                Atd = TextResources.GetResource(21793)
            ElseIf StringHelper.Invoke(SentinelHolder005.Invoke(objeto, Nothing, TextResources.GetResource(21751), New Object(PayloadReader.ReadInt32(38252) - 1) {}, Nothing, Nothing, Nothing), TextResources.GetResource(7373), PayloadReader.ReadInt32(38256) <> 0) Then
                Atd = TextResources.GetResource(21834)
            ElseIf StringHelper.Invoke(SentinelHolder005.Invoke(objeto, Nothing, TextResources.GetResource(21751), New Object(PayloadReader.ReadInt32(38260) - 1) {}, Nothing, Nothing, Nothing), TextResources.GetResource(14374), PayloadReader.ReadInt32(38264) <> 0) Then
                Atd = TextResources.GetResource(21873)
            ElseIf StringHelper.Invoke(SentinelHolder005.Invoke(objeto, Nothing, TextResources.GetResource(21751), New Object(PayloadReader.ReadInt32(38268) - 1) {}, Nothing, Nothing, Nothing), TextResources.GetResource(17462), PayloadReader.ReadInt32(38272) <> 0) Then
                Atd = TextResources.GetResource(21922)
            ElseIf StringHelper.Invoke(SentinelHolder005.Invoke(objeto, Nothing, TextResources.GetResource(21751), New Object(PayloadReader.ReadInt32(38276) - 1) {}, Nothing, Nothing, Nothing), TextResources.GetResource(14066), PayloadReader.ReadInt32(38280) <> 0) Then
                Atd = TextResources.GetResource(21965)
            ElseIf BooleanConverter.Invoke(InstanceHolder141.Invoke(ObjectEqualityComparer.Invoke(SentinelHolder005.Invoke(objeto, Nothing, TextResources.GetResource(21751), New Object(PayloadReader.ReadInt32(38284) - 1) {}, Nothing, Nothing, Nothing), TextResources.GetResource(11955), PayloadReader.ReadInt32(38288) <> 0), ObjectEqualityComparer.Invoke(SentinelHolder005.Invoke(objeto, Nothing, TextResources.GetResource(21751), New Object(PayloadReader.ReadInt32(38292) - 1) {}, Nothing, Nothing, Nothing), TextResources.GetResource(12023), PayloadReader.ReadInt32(38296) <> 0))) Then
                Atd = TextResources.GetResource(22006)
            ElseIf BooleanConverter.Invoke(InstanceHolder141.Invoke(InstanceHolder141.Invoke(ObjectEqualityComparer.Invoke(SentinelHolder005.Invoke(objeto, Nothing, TextResources.GetResource(21751), New Object(PayloadReader.ReadInt32(38300) - 1) {}, Nothing, Nothing, Nothing), TextResources.GetResource(11759), PayloadReader.ReadInt32(38304) <> 0), ObjectEqualityComparer.Invoke(SentinelHolder005.Invoke(objeto, Nothing, TextResources.GetResource(21751), New Object(PayloadReader.ReadInt32(38308) - 1) {}, Nothing, Nothing, Nothing), TextResources.GetResource(11857), PayloadReader.ReadInt32(38312) <> 0)), ObjectEqualityComparer.Invoke(SentinelHolder005.Invoke(objeto, Nothing, TextResources.GetResource(21751), New Object(PayloadReader.ReadInt32(38316) - 1) {}, Nothing, Nothing, Nothing), TextResources.GetResource(12637), PayloadReader.ReadInt32(38320) <> 0))) Then
                Atd = TextResources.GetResource(21834)
            End If

            ' This chain groups the values differently from the Atd chain. The first value is
            ' tested alone, then the third and second together, then the three values tested in
            ' the last Atd branch. Items caught only by the other Atd tests fall to the Else.
            If StringHelper.Invoke(SentinelHolder005.Invoke(objeto, Nothing, TextResources.GetResource(21751), New Object(PayloadReader.ReadInt32(38324) - 1) {}, Nothing, Nothing, Nothing), TextResources.GetResource(7181), PayloadReader.ReadInt32(38328) <> 0) Then
                ' Sums one Fennel2 value from Me and from each of the three related objects,
                ' weighting the SelfHolder075 term by a factor read from PayloadReader. With
                ' values a, b, c, d and factor k, the sum is a + b + c + k*d. Sentinel1214
                ' combines this sum with the item's value under key 22049, then combines that
                ' result with the value under key 22056. SelfHolder135 produces the Integer.
                PERIODO = SelfHolder135.Invoke(Sentinel1214.Invoke(Sentinel1214.Invoke(Fennel2.Invoke(Me) + Fennel2.GetValue(Talon.GetValue(Me)) + Fennel2.GetValue(Sentinel072.GetValue(Me)) + PayloadReader.ReadInt32(38332) * Fennel2.GetValue(SelfHolder075.GetValue(Me)), SentinelHolder005.Invoke(objeto, Nothing, TextResources.GetResource(22049), New Object(PayloadReader.ReadInt32(38336) - 1) {}, Nothing, Nothing, Nothing)), SentinelHolder005.Invoke(objeto, Nothing, TextResources.GetResource(22056), New Object(PayloadReader.ReadInt32(38340) - 1) {}, Nothing, Nothing, Nothing)))
            ElseIf BooleanConverter.Invoke(InstanceHolder141.Invoke(ObjectEqualityComparer.Invoke(SentinelHolder005.Invoke(objeto, Nothing, TextResources.GetResource(21751), New Object(PayloadReader.ReadInt32(38344) - 1) {}, Nothing, Nothing, Nothing), TextResources.GetResource(7373), PayloadReader.ReadInt32(38348) <> 0), ObjectEqualityComparer.Invoke(SentinelHolder005.Invoke(objeto, Nothing, TextResources.GetResource(21751), New Object(PayloadReader.ReadInt32(38352) - 1) {}, Nothing, Nothing, Nothing), TextResources.GetResource(7329), PayloadReader.ReadInt32(38356) <> 0))) Then
                ' Same weighted expression as the first branch. Each branch reads its factor from
                ' its own payload offset, so a change to the weighting must be made in all three
                ' branches.
                PERIODO = SelfHolder135.Invoke(Sentinel1214.Invoke(Sentinel1214.Invoke(Fennel2.Invoke(Me) + Fennel2.GetValue(Talon.GetValue(Me)) + Fennel2.GetValue(Sentinel072.GetValue(Me)) + PayloadReader.ReadInt32(38360) * Fennel2.GetValue(SelfHolder075.GetValue(Me)), SentinelHolder005.Invoke(objeto, Nothing, TextResources.GetResource(22049), New Object(PayloadReader.ReadInt32(38364) - 1) {}, Nothing, Nothing, Nothing)), SentinelHolder005.Invoke(objeto, Nothing, TextResources.GetResource(22056), New Object(PayloadReader.ReadInt32(38368) - 1) {}, Nothing, Nothing, Nothing)))
            ElseIf BooleanConverter.Invoke(InstanceHolder141.Invoke(InstanceHolder141.Invoke(ObjectEqualityComparer.Invoke(SentinelHolder005.Invoke(objeto, Nothing, TextResources.GetResource(21751), New Object(PayloadReader.ReadInt32(38372) - 1) {}, Nothing, Nothing, Nothing), TextResources.GetResource(11759), PayloadReader.ReadInt32(38376) <> 0), ObjectEqualityComparer.Invoke(SentinelHolder005.Invoke(objeto, Nothing, TextResources.GetResource(21751), New Object(PayloadReader.ReadInt32(38380) - 1) {}, Nothing, Nothing, Nothing), TextResources.GetResource(11857), PayloadReader.ReadInt32(38384) <> 0)), ObjectEqualityComparer.Invoke(SentinelHolder005.Invoke(objeto, Nothing, TextResources.GetResource(21751), New Object(PayloadReader.ReadInt32(38388) - 1) {}, Nothing, Nothing, Nothing), TextResources.GetResource(12637), PayloadReader.ReadInt32(38392) <> 0))) Then
                ' Third copy of the weighted expression, covering the three values tested together
                ' here.
                PERIODO = SelfHolder135.Invoke(Sentinel1214.Invoke(Sentinel1214.Invoke(Fennel2.Invoke(Me) + Fennel2.GetValue(Talon.GetValue(Me)) + Fennel2.GetValue(Sentinel072.GetValue(Me)) + PayloadReader.ReadInt32(38396) * Fennel2.GetValue(SelfHolder075.GetValue(Me)), SentinelHolder005.Invoke(objeto, Nothing, TextResources.GetResource(22049), New Object(PayloadReader.ReadInt32(38400) - 1) {}, Nothing, Nothing, Nothing)), SentinelHolder005.Invoke(objeto, Nothing, TextResources.GetResource(22056), New Object(PayloadReader.ReadInt32(38404) - 1) {}, Nothing, Nothing, Nothing)))
            Else
                ' Fallback for every other item. It is identical to the branches above except that
                ' the SelfHolder075 term is added once, unweighted, so a + b + c + d enters
                ' Sentinel1214.
                PERIODO = SelfHolder135.Invoke(Sentinel1214.Invoke(Sentinel1214.Invoke(Fennel2.Invoke(Me) + Fennel2.GetValue(Talon.GetValue(Me)) + Fennel2.GetValue(Sentinel072.GetValue(Me)) + Fennel2.GetValue(SelfHolder075.GetValue(Me)), SentinelHolder005.Invoke(objeto, Nothing, TextResources.GetResource(22049), New Object(PayloadReader.ReadInt32(38408) - 1) {}, Nothing, Nothing, Nothing)), SentinelHolder005.Invoke(objeto, Nothing, TextResources.GetResource(22056), New Object(PayloadReader.ReadInt32(38412) - 1) {}, Nothing, Nothing, Nothing)))
            End If

            ' Tests the same six values that reach the weighted PERIODO branches, joined through
            ' nested InstanceHolder141 calls. An item therefore gets the weighted PERIODO and the
            ' plain LARGO_HR together, or neither.
            If BooleanConverter.Invoke(InstanceHolder141.Invoke(InstanceHolder141.Invoke(InstanceHolder141.Invoke(InstanceHolder141.Invoke(InstanceHolder141.Invoke(ObjectEqualityComparer.Invoke(SentinelHolder005.Invoke(objeto, Nothing, TextResources.GetResource(21751), New Object(PayloadReader.ReadInt32(38416) - 1) {}, Nothing, Nothing, Nothing), TextResources.GetResource(7181), PayloadReader.ReadInt32(38420) <> 0), ObjectEqualityComparer.Invoke(SentinelHolder005.Invoke(objeto, Nothing, TextResources.GetResource(21751), New Object(PayloadReader.ReadInt32(38424) - 1) {}, Nothing, Nothing, Nothing), TextResources.GetResource(7329), PayloadReader.ReadInt32(38428) <> 0)), ObjectEqualityComparer.Invoke(SentinelHolder005.Invoke(objeto, Nothing, TextResources.GetResource(21751), New Object(PayloadReader.ReadInt32(38432) - 1) {}, Nothing, Nothing, Nothing), TextResources.GetResource(7373), PayloadReader.ReadInt32(38436) <> 0)), ObjectEqualityComparer.Invoke(SentinelHolder005.Invoke(objeto, Nothing, TextResources.GetResource(21751), New Object(PayloadReader.ReadInt32(38440) - 1) {}, Nothing, Nothing, Nothing), TextResources.GetResource(11759), PayloadReader.ReadInt32(38444) <> 0)), ObjectEqualityComparer.Invoke(SentinelHolder005.Invoke(objeto, Nothing, TextResources.GetResource(21751), New Object(PayloadReader.ReadInt32(38448) - 1) {}, Nothing, Nothing, Nothing), TextResources.GetResource(11857), PayloadReader.ReadInt32(38452) <> 0)), ObjectEqualityComparer.Invoke(SentinelHolder005.Invoke(objeto, Nothing, TextResources.GetResource(21751), New Object(PayloadReader.ReadInt32(38456) - 1) {}, Nothing, Nothing, Nothing), TextResources.GetResource(12637), PayloadReader.ReadInt32(38460) <> 0))) Then
                ' For these items LARGO_HR is the plain sum of the four SingletonHolder0412
                ' values, read from Me and the three related objects. No weighting and no item
                ' value are applied.
                LARGO_HR = SingletonHolder0412.Invoke(Me) + SingletonHolder0412.GetValue(Talon.GetValue(Me)) + SingletonHolder0412.GetValue(Sentinel072.GetValue(Me)) + SingletonHolder0412.GetValue(SelfHolder075.GetValue(Me))
            Else
                ' Every other item combines the same four-part sum with its own value under key
                ' 22069 through Sentinel1214 before SelfHolder135 converts the result. Only one
                ' item value is used here, against two for PERIODO.
                LARGO_HR = SelfHolder135.Invoke(Sentinel1214.Invoke(SingletonHolder0412.Invoke(Me) + SingletonHolder0412.GetValue(Talon.GetValue(Me)) + SingletonHolder0412.GetValue(Sentinel072.GetValue(Me)) + SingletonHolder0412.GetValue(SelfHolder075.GetValue(Me)), SentinelHolder005.Invoke(objeto, Nothing, TextResources.GetResource(22069), New Object(PayloadReader.ReadInt32(38464) - 1) {}, Nothing, Nothing, Nothing)))
            End If
            ' Atd is never given a default, so when none of the item's values match it reaches
            ' ArrangeVariants as Nothing. PERIODO and LARGO_HR are always assigned because both of
            ' their If blocks end in an Else.
            My.Forms.ImpellerVariantsForm.ArrangeVariants(Atd, PERIODO, LARGO_HR)
        End If
    End Sub

End Class
End Namespace
