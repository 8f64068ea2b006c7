' Rewrites an XDocument using transform elements embedded in it. All transform elements are
' collected first. MoveUp transforms are handled and removed immediately. The rest are detached
' from the document, then applied in document order, each targeting the elements its CSS selector
' matches. Each transform's child elements serve as the content to insert.
Imports Sydadex.Sql
Imports ValmeZo.Language
Imports ValmeZo.CommonAttributeNames


Public MustInherit Class SydadexXmlTransformation
    Implements iStatic
    Private Const TransformElementName As String = "transform"
    Public Shared Sub Apply(xdoc As XDocument)
        Dim transforms = xdoc.SelectWithCss(TransformElementName).ToList
        ' A copy is iterated because matching items are removed from the list inside the loop.
        For Each transform In transforms.ToList
            If transform.AttributeValue(Of TransformationTypes)(CommonAttributeNames.Type) = TransformationTypes.MoveUp Then
                ' Dropping it from the list keeps it out of the later pass; ApplyMoveUp removes it
                ' from the document itself.
                transforms.Remove(transform)
                ApplyMoveUp(transform)
            End If
        Next
        ' Detaching every remaining transform first stops later selectors from matching transform
        ' elements or their content.
        transforms.Remove
        transforms.ForEach(Sub(transform) Apply(xdoc, transform))
    End Sub
    Private Shared Sub Apply(xdoc As XDocument, transform As XElement)
        Dim selector = transform.GetAttributeValue("selector")
        Dim type = transform.AttributeValue(Of TransformationTypes)(CommonAttributeNames.Type)
        ' These elements still belong to the detached transform, so LINQ to XML copies them on
        ' each Add. Every match gets its own copy.
        Dim elements = transform.Elements.ToList
        ' A transform without a selector is skipped silently.
        If selector.IsNullOrEmpty Then Return
        For Each x In xdoc.SelectWithCss(selector)
            Select Case type
                Case TransformationTypes.ReplaceChildren
                    ' Descendants yields only elements, so text directly inside x survives.
                    x.Descendants.Remove
                    x.Add(elements)
                Case TransformationTypes.Replace
                    ' Inserting after x and then removing it puts the new content exactly where x
                    ' was.
                    x.AddAfterSelf(elements)
                    x.Remove()
                Case TransformationTypes.AddAfter
                    x.AddAfterSelf(elements)
                Case TransformationTypes.AddBefore
                    x.AddBeforeSelf(elements)
                Case TransformationTypes.Add
                    x.Add(elements)
                Case TransformationTypes.Remove
                    Dim p = x.Parent
                    x.Remove()
                    p.InitNotEmptyTag
                Case TransformationTypes.AddIntermediate
                    ' With children b and c and template w, <a><b/><c/></a> becomes
                    ' <a><w><b/><c/></w></a>.
                    Dim children = x.Elements.ToList
                    children.Remove
                    Dim parent As New XElement(elements.FirstOrDefault)
                    parent.Add(children)
                    x.Add(parent)
                Case TransformationTypes.AddParent
                    ' A copy of x is wrapped in a copy of the first template and takes x's
                    ' position. First throws if the transform has no child elements.
                    Dim parent As New XElement(elements.First)
                    parent.Add(New XElement(x))
                    x.AddBeforeSelf(parent)
                    x.Remove
                Case TransformationTypes.AddClass
                    ' The class comes from the transform element's own class attribute, not from
                    ' its content.
                    Dim c = transform.GetAttribute("class")
                    x.AddClass(c)
                Case Else
                    ' Throwing here stops the run midway, and changes already made stay in the
                    ' document.
                    Throw New SydadexException(Literals.UnrecognizedTransformationType)
            End Select
        Next
    End Sub

    Private Shared Sub ApplyMoveUp(transform As XElement)
        Dim selector = transform.GetAttributeValue("selector")
        Dim parent = transform.FindCssElementMovingUp(selector)
        ' With no match, the children are discarded together with the transform below.
        If parent Is Nothing Then
        Else
            For Each child In transform.Elements.ToArray
                child.Remove
                parent.Add(child)
            Next
        End If
        ' The transform is always removed, whether or not a target was found.
        transform.Remove
    End Sub
End Class
