Imports System.Globalization
Imports System.Runtime.CompilerServices
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP

    ''' <summary>
    ''' Page class that builds the whole control tree of the pending spectacle issue list in code
    ''' rather than parsing markup at run time. FrameworkInitialize calls __BuildControlTree, which
    ''' nests the head, the form, a ScriptManager, an UpdateProgress and an outer UpdatePanel. The
    ''' outer panel holds the status radios, the date inputs, the Show and Save buttons, and an
    ''' inner UpdatePanel that wraps a Repeater. The Repeater's item template emits one table row
    ''' per data item, and its DataBinding handlers fill that row's cells and hidden fields from the
    ''' item's columns.
    ''' </summary>
    <CompilerGlobalScope()>
    Public Class emr_pendingspectacleissue_aspx
        Inherits Global.EMR_PendingSpectacleIssue

        ''' <summary>
        ''' Shared flag that makes the constructor's setup block run only on the first construction
        ''' of this type in the application domain; later instances reuse the shared fields below.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' The page's string resource, read once in the constructor. FrameworkInitialize points the
        ''' page at it, and every WriteUTF8ResourceString and CreateResourceBasedLiteralControl call
        ''' then copies a slice of it by offset and length.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped dependency list for the .aspx file and its .aspx.vb code file, built once and
        ''' attached to every instance in FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            ' Set on every instance, outside the one-time block, because the virtual path belongs
            ' to each page object rather than to the shared state.
            Me.AppRelativeVirtualPath = "~/EMR/PendingSpectacleIssue.aspx"
            ' The resource and the dependency list are built only here, so FrameworkInitialize
            ' depends on at least one construction having run this block first.
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                ' In VB the array bound is the highest index, so New String(1) gives two slots,
                ' indices 0 and 1, one for each file below.
                Dim dependencies As String() = New String(1) {}
                dependencies(0) = "~/EMR/PendingSpectacleIssue.aspx"
                dependencies(1) = "~/EMR/PendingSpectacleIssue.aspx.vb"
                __fileDependencies = GetWrappedFileDependencies(dependencies)
                ' Set last, so an exception thrown while reading the resource or wrapping the
                ' dependencies leaves the flag False and the next construction retries.
                __initialized = True
            End If
            ' Runs on every construction, not only the first, and sets the request's script
            ' timeout in seconds.
            Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' With automatic events off, the framework does not bind handlers by method name such as
        ''' Page_Load. Only handlers attached explicitly receive page events.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Builds the first head link, to the EMR stylesheet. The rel and type attributes go
        ''' through IAttributeAccessor so they render exactly as given.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../css/EMRStyle.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        ''' <summary>
        ''' Builds the second head link, to the jQuery UI theme stylesheet. Unlike the other two
        ''' links, it sets no type attribute.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            Return link
        End Function

        ''' <summary>
        ''' Builds the third head link, to the patient record stylesheet, with the same rel and type
        ''' attributes as the first.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../css/EMRPatientRecord.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        ''' <summary>
        ''' Builds the head element and stores it in Head1 before adding children. The three links
        ''' are added in a fixed order, and __RenderHead1 later reads them back by position 0, 1 and
        ''' 2. Adding, removing or reordering links here shifts which control each of those indexes
        ''' renders.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlHead1() As HtmlHead
            Dim head As New HtmlHead("head")
            Head1 = head
            head.ID = "Head1"
            Dim styleLink As HtmlLink = __BuildControl__control2()
            Dim themeLink As HtmlLink
            Dim recordLink As HtmlLink
            Dim parser As IParserAccessor = head
            parser.AddParsedSubObject(styleLink)
            themeLink = __BuildControl__control3()
            parser.AddParsedSubObject(themeLink)
            recordLink = __BuildControl__control4()
            parser.AddParsedSubObject(recordLink)
            ' Replaces the head's normal child rendering with __RenderHead1, so the three links
            ' render only because that method renders them by index.
            head.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderHead1))
            Return head
        End Function

        ''' <summary>
        ''' Renders the head contents. It writes the three links, then six consecutive slices of the
        ''' string resource with the encoded UserCode written between each pair, five insertions in
        ''' all. The slices are contiguous: 0+1895=1895, 1895+7439=9334, 9334+333=9667,
        ''' 9667+337=10004, 10004+338=10342, and 10342+8407=18749, where the Repeater header's slice
        ''' begins. Any length changed here must keep that chain intact.
        ''' </summary>
        Private Sub __RenderHead1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            ' Indexes 0 to 2 match the insertion order in __BuildControlHead1: EMR stylesheet,
            ' theme, then patient record stylesheet.
            parameterContainer.Controls(0).RenderControl(__w)
            parameterContainer.Controls(1).RenderControl(__w)
            parameterContainer.Controls(2).RenderControl(__w)
            ' Request("UserCode") searches the query string, form, cookies and server variables in
            ' turn. Because FrameworkInitialize called ValidateInput before rendering, the value
            ' is checked for markup as it is read here. JavaScriptStringEncode escapes quotes,
            ' backslashes and control characters but adds no surrounding quotes, and a missing
            ' value encodes to an empty string. The encoded text is computed once and reused for
            ' all five insertions.
            Dim userCode As String = HttpUtility.JavaScriptStringEncode(Request("UserCode"))
            Me.WriteUTF8ResourceString(__w, 0, 1895, True)
            __w.Write(userCode)
            Me.WriteUTF8ResourceString(__w, 1895, 7439, True)
            __w.Write(userCode)
            Me.WriteUTF8ResourceString(__w, 9334, 333, True)
            __w.Write(userCode)
            Me.WriteUTF8ResourceString(__w, 9667, 337, True)
            __w.Write(userCode)
            Me.WriteUTF8ResourceString(__w, 10004, 338, True)
            __w.Write(userCode)
            Me.WriteUTF8ResourceString(__w, 10342, 8407, True)
        End Sub

        ''' <summary>
        ''' Builds the ScriptManager with partial rendering on, so the UpdatePanels' postbacks run
        ''' asynchronously and replace only panel content. It is added to the form before any
        ''' UpdatePanel or UpdateProgress, and those controls require a ScriptManager to appear
        ''' before them in the tree.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim manager As New ScriptManager()
            ScriptManager1 = manager
            manager.ID = "ScriptManager1"
            manager.EnablePartialRendering = True
            Return manager
        End Function

        ''' <summary>
        ''' Progress template body, a static "Working...Please Wait..." div. It is instantiated
        ''' inside updateProgress1 whenever that control shows its template.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control5(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            <div class=""divLoadStatus"" style=""top: 40px"">" & vbCrLf & "                Working...Please Wait...</div>" & vbCrLf & "        "))
        End Sub

        ''' <summary>
        ''' The UpdateProgress has no AssociatedUpdatePanelID, so it shows its template during an
        ''' asynchronous postback from either UpdatePanel.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlupdateProgress1() As UpdateProgress
            Dim progress As New UpdateProgress()
            updateProgress1 = progress
            progress.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control5))
            progress.ID = "updateProgress1"
            Return progress
        End Function

        ''' <summary>
        ''' Builds the "All" filter radio. All four filter radios share the Name "optop" and the
        ''' class "opt", so the browser groups them and submits at most one value for the group.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControloptall() As HtmlInputRadioButton
            Dim radio As New HtmlInputRadioButton()
            optall = radio
            radio.TemplateControl = Me
            CType(radio, IAttributeAccessor).SetAttribute("type", "radio")
            CType(radio, IAttributeAccessor).SetAttribute("class", "opt")
            radio.ID = "optall"
            radio.Name = "optop"
            radio.Checked = True
            Return radio
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControloptpending() As HtmlInputRadioButton
            Dim radio As New HtmlInputRadioButton()
            optpending = radio
            radio.TemplateControl = Me
            CType(radio, IAttributeAccessor).SetAttribute("type", "radio")
            CType(radio, IAttributeAccessor).SetAttribute("class", "opt")
            radio.ID = "optpending"
            radio.Name = "optop"
            radio.Checked = True
            Return radio
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControloptbilled() As HtmlInputRadioButton
            Dim radio As New HtmlInputRadioButton()
            optbilled = radio
            radio.TemplateControl = Me
            CType(radio, IAttributeAccessor).SetAttribute("type", "radio")
            CType(radio, IAttributeAccessor).SetAttribute("class", "opt")
            radio.ID = "optbilled"
            radio.Name = "optop"
            Return radio
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControloptdelivered() As HtmlInputRadioButton
            Dim radio As New HtmlInputRadioButton()
            optdelivered = radio
            radio.TemplateControl = Me
            CType(radio, IAttributeAccessor).SetAttribute("type", "radio")
            CType(radio, IAttributeAccessor).SetAttribute("class", "opt")
            radio.ID = "optdelivered"
            radio.Name = "optop"
            CType(radio, IAttributeAccessor).SetAttribute("style", "margin-left: 5px;")
            Return radio
        End Function

        ''' <summary>
        ''' Builds a bold label that holds only whitespace; its field, LalReqOrApr, is the only
        ''' handle to it from other page code.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControlLalReqOrApr() As HtmlGenericControl
            Dim lbl As New HtmlGenericControl("label")
            LalReqOrApr = lbl
            lbl.TemplateControl = Me
            lbl.ID = "LalReqOrApr"
            CType(lbl, IAttributeAccessor).SetAttribute("style", "font-weight: bold; margin-left: 10px;")
            Dim parser As IParserAccessor = lbl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Return lbl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllbldate() As HtmlGenericControl
            Dim lbl As New HtmlGenericControl("label")
            lbldate = lbl
            lbl.TemplateControl = Me
            lbl.ID = "lbldate"
            CType(lbl, IAttributeAccessor).SetAttribute("style", "font-weight: bold; margin-left: 10px;")
            Dim parser As IParserAccessor = lbl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        From Date" & vbCrLf & "                                    "))
            Return lbl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtReqFrom() As HtmlInputText
            Dim input As New HtmlInputText()
            txtReqFrom = input
            input.TemplateControl = Me
            input.Name = "txtReqFrom"
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtReqFrom"
            input.MaxLength = 10
            CType(input, IAttributeAccessor).SetAttribute("placeholder", "dd/mm/yyyy")
            CType(input, IAttributeAccessor).SetAttribute("style", "margin-top: 3px; width: 18%;")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlLabel1() As HtmlGenericControl
            Dim lbl As New HtmlGenericControl("label")
            Label1 = lbl
            lbl.TemplateControl = Me
            lbl.ID = "Label1"
            CType(lbl, IAttributeAccessor).SetAttribute("style", "font-weight: bold; margin-left: 20px;")
            Dim parser As IParserAccessor = lbl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        To Date" & vbCrLf & "                                    "))
            Return lbl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtReqTo() As HtmlInputText
            Dim input As New HtmlInputText()
            txtReqTo = input
            input.TemplateControl = Me
            input.Name = "txtReqTo"
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtReqTo"
            input.MaxLength = 10
            CType(input, IAttributeAccessor).SetAttribute("placeholder", "dd/mm/yyyy")
            CType(input, IAttributeAccessor).SetAttribute("style", "margin-top: 3px; width: 18%;")
            Return input
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnShow() As Button
            Dim btn As New Button()
            btnShow = btn
            btn.TemplateControl = Me
            ' Applies the page's style sheet theme skin, if any, before the properties below are
            ' set, so the explicit values here win over the skin.
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnShow"
            btn.CssClass = "NewButton"
            btn.Text = "Show"
            ' Set as a raw "Style" attribute, so the value, line break included, is written into
            ' the tag as is.
            CType(btn, IAttributeAccessor).SetAttribute("Style", "margin-left: 5px;" & vbCrLf & "                                        width: 12%; margin-bottom: 2px;")
            ' With submit behaviour off, the button renders as a plain button whose click posts
            ' back through the page's postback script rather than as a native form submit.
            btn.UseSubmitBehavior = False
            Return btn
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control8(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(18749, 2885, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(5, 4)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                    <tr class=""RwData"">" & vbCrLf & "                                        <td class=""tblRwIndx"" style=""text-align:center"">" & vbCrLf & "                                            ")
            literal.SetStaticString(1, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            ")
            literal.SetStaticString(2, vbCrLf & "                                        </td>                                        " & vbCrLf & "                                        <td style=""word-break:break-all;"" title='Dr.")
            literal.SetStaticString(3, "'>" & vbCrLf & "                                            Dr." & vbCrLf & "                                            ")
            literal.SetStaticString(4, vbCrLf & "                                        </td>" & vbCrLf & "                                        ")
            ' The slots stay empty until the Repeater binds its items and raises DataBinding on
            ' this control.
            AddHandler literal.DataBinding, AddressOf __DataBind__control10
            Return literal
        End Function

        ''' <summary>
        ''' Fills the four slots from the row's RepeaterItem. ItemIndex is zero-based, so the first
        ''' row shows 1. EYE_DATE passes through CDate and is formatted dd/MM/yyyy with the
        ''' invariant culture, so day and month are always two digits. A DBNull EYE_DATE makes CDate
        ''' throw, so that column needs a value in every row. doc_name fills both the title slot and
        ''' the visible text slot.
        ''' </summary>
        Public Sub __DataBind__control10(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(container.ItemIndex + 1, CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, Convert.ToString(CDate(container.DataItem("EYE_DATE")).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture), CultureInfo.CurrentCulture))
            target.SetDataBoundString(2, Convert.ToString(container.DataItem("doc_name"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(3, Convert.ToString(container.DataItem("doc_name"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.SetStaticString(0, vbCrLf & "                                            ")
            literal.SetStaticString(1, vbCrLf & "                                            ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control12
            Return literal
        End Function

        ''' <summary>
        ''' The slot receives an empty string when pt_no is DBNull, because Convert.ToString turns
        ''' DBNull into an empty string.
        ''' </summary>
        Public Sub __DataBind__control12(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(container.DataItem("pt_no"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            CType(hidden, IAttributeAccessor).SetAttribute("class", "ptno")
            hidden.ID = "hdnptno"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control13
            Return hidden
        End Function

        ''' <summary>
        ''' Sets the hidden value from pt_no; a DBNull gives an empty value.
        ''' </summary>
        Public Sub __DataBinding__control13(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("pt_no"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            CType(hidden, IAttributeAccessor).SetAttribute("class", "docode")
            hidden.ID = "hdndocodeprint"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control14
            Return hidden
        End Function

        Public Sub __DataBinding__control14(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("do_code"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            CType(hidden, IAttributeAccessor).SetAttribute("class", "visitno")
            hidden.ID = "hdnvisitno"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control15
            Return hidden
        End Function

        Public Sub __DataBinding__control15(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("vsc_slno"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnopnkey"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control16
            Return hidden
        End Function

        Public Sub __DataBinding__control16(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("opn_key"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            CType(hidden, IAttributeAccessor).SetAttribute("class", "buscode")
            hidden.ID = "hdnbuscode"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control17
            Return hidden
        End Function

        Public Sub __DataBinding__control17(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("eec_billuscode"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            CType(hidden, IAttributeAccessor).SetAttribute("class", "dusode")
            hidden.ID = "hdnduscode"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control18
            Return hidden
        End Function

        Public Sub __DataBinding__control18(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("eec_delivereduscode"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            CType(hidden, IAttributeAccessor).SetAttribute("class", "change")
            hidden.ID = "hdnchange"
            hidden.Value = "N"
            Return hidden
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As HtmlTableCell
            Dim cell As New HtmlTableCell("td")
            cell.TemplateControl = Me
            cell.ID = "ptno"
            CType(cell, IAttributeAccessor).SetAttribute("style", "")
            Dim ptNoLiteral As DataBoundLiteralControl = __BuildControl__control12()
            Dim ptNoHidden, doCodeHidden, visitNoHidden, opnKeyHidden, billUserHidden, deliveredUserHidden, changeHidden As HtmlInputHidden
            Dim parser As IParserAccessor = cell
            parser.AddParsedSubObject(ptNoLiteral)
            ptNoHidden = __BuildControl__control13()
            parser.AddParsedSubObject(ptNoHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            doCodeHidden = __BuildControl__control14()
            parser.AddParsedSubObject(doCodeHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            visitNoHidden = __BuildControl__control15()
            parser.AddParsedSubObject(visitNoHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            opnKeyHidden = __BuildControl__control16()
            parser.AddParsedSubObject(opnKeyHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                             "))
            billUserHidden = __BuildControl__control17()
            parser.AddParsedSubObject(billUserHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            deliveredUserHidden = __BuildControl__control18()
            parser.AddParsedSubObject(deliveredUserHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                             "))
            changeHidden = __BuildControl__control19()
            parser.AddParsedSubObject(changeHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            Return cell
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(5, 4)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                        <td style=""word-break:break-all;"" title='  ")
            literal.SetStaticString(1, "'>" & vbCrLf & "                                            ")
            literal.SetStaticString(2, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                            ")
            literal.SetStaticString(3, vbCrLf & "                                           " & vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style="""">" & vbCrLf & "                                            ")
            literal.SetStaticString(4, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align:center"">" & vbCrLf & "                                            " & vbCrLf & "                                            ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control20
            Return literal
        End Function

        ''' <summary>
        ''' Fills the patient literal's slots: ptName twice (title, then text), then ptSex, then
        ''' ptAge. Any DBNull becomes an empty string.
        ''' </summary>
        Public Sub __DataBind__control20(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(container.DataItem("ptName"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(1, Convert.ToString(container.DataItem("ptName"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(2, Convert.ToString(container.DataItem("ptSex"), CultureInfo.CurrentCulture))
            target.SetDataBoundString(3, Convert.ToString(container.DataItem("ptAge"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnstatus"
            hidden.Name = "hdnstatus"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control21
            Return hidden
        End Function

        Public Sub __DataBinding__control21(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("EEC_STATUS"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As HtmlInputCheckBox
            Dim check As New HtmlInputCheckBox()
            check.TemplateControl = Me
            CType(check, IAttributeAccessor).SetAttribute("type", "checkbox")
            check.ID = "Chkbilled"
            CType(check, IAttributeAccessor).SetAttribute("class", "billed")
            check.Name = "Chkbilled"
            Return check
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As HtmlTextArea
            Dim area As New HtmlTextArea()
            area.TemplateControl = Me
            area.ID = "txtbilledremark"
            area.Name = "txtbilledremark"
            CType(area, IAttributeAccessor).SetAttribute("class", "billr")
            CType(area, IAttributeAccessor).SetAttribute("style", "width:80%;")
            CType(area, IAttributeAccessor).SetAttribute("maxlength", "100")
            area.Disabled = True
            Dim parser As IParserAccessor = area
            ' Placeholder whitespace; the binding handler sets Value, which replaces this content
            ' with the remark text.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                 " & vbCrLf & "                                            "))
            AddHandler area.DataBinding, AddressOf __DataBinding__control23
            Return area
        End Function

        ''' <summary>
        ''' IIf is an ordinary function, so both branches are evaluated even for DBNull. That works
        ''' because DBNull.ToString() returns an empty string, which Trim leaves empty. A non-null
        ''' remark such as "  ok  " is stored as "ok".
        ''' </summary>
        Public Sub __DataBinding__control23(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlTextArea = CType(sender, HtmlTextArea)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(IIf(IsDBNull(container.DataItem("EEC_BILLREMARK")), "", container.DataItem("EEC_BILLREMARK").ToString().Trim()), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As HtmlInputCheckBox
            Dim check As New HtmlInputCheckBox()
            check.TemplateControl = Me
            CType(check, IAttributeAccessor).SetAttribute("type", "checkbox")
            check.ID = "Chkdelivered"
            CType(check, IAttributeAccessor).SetAttribute("class", "delivered")
            check.Name = "Chkdelivered"
            Return check
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As HtmlTextArea
            Dim area As New HtmlTextArea()
            area.TemplateControl = Me
            area.ID = "txtdeliveredremark"
            area.Name = "txtdeliveredremark"
            CType(area, IAttributeAccessor).SetAttribute("class", "deliveredr")
            CType(area, IAttributeAccessor).SetAttribute("maxlength", "100")
            CType(area, IAttributeAccessor).SetAttribute("style", "width:80%;")
            area.Disabled = True
            Dim parser As IParserAccessor = area
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                             " & vbCrLf & "                                            "))
            AddHandler area.DataBinding, AddressOf __DataBinding__control25
            Return area
        End Function

        ''' <summary>
        ''' Same DBNull-to-empty and trim rule as the billed remark, applied to EEC_DELIVEREDREMARK.
        ''' </summary>
        Public Sub __DataBinding__control25(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlTextArea = CType(sender, HtmlTextArea)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(IIf(IsDBNull(container.DataItem("EEC_DELIVEREDREMARK")), "", container.DataItem("EEC_DELIVEREDREMARK").ToString().Trim()), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control26() As Button
            Dim btn As New Button()
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btnview"
            btn.CssClass = "NewButton"
            btn.Text = "View Prescription"
            btn.UseSubmitBehavior = False
            CType(btn, IAttributeAccessor).SetAttribute("style", "margin-top:1px")
            Return btn
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                        </td>" & vbCrLf & "                                        <td class=""hide"">" & vbCrLf & "                                            ")
            literal.SetStaticString(1, vbCrLf & "                                            ")
            AddHandler literal.DataBinding, AddressOf __DataBind__control27
            Return literal
        End Function

        ''' <summary>
        ''' Writes EYE_CODE into the hidden cell's text slot; a DBNull gives an empty string.
        ''' </summary>
        Public Sub __DataBind__control27(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, Convert.ToString(container.DataItem("EYE_CODE"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdneyecode"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control28
            Return hidden
        End Function

        Public Sub __DataBinding__control28(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("EYE_CODE"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdndocode"
            AddHandler hidden.DataBinding, AddressOf __DataBinding__control29
            Return hidden
        End Function

        Public Sub __DataBinding__control29(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim container As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = Convert.ToString(container.DataItem("Do_code"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(ByVal __ctrl As Control)
            Dim rowStart As DataBoundLiteralControl = __BuildControl__control10()
            Dim eyeCodeLiteral As DataBoundLiteralControl
            Dim eyeCodeHidden, doCodeHidden As HtmlInputHidden
            Dim ptNoCell As HtmlTableCell
            Dim patientLiteral As DataBoundLiteralControl
            Dim statusHidden As HtmlInputHidden
            Dim billedCheck As HtmlInputCheckBox
            Dim billedRemark As HtmlTextArea
            Dim deliveredCheck As HtmlInputCheckBox
            Dim deliveredRemark As HtmlTextArea
            Dim viewButton As Button
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(rowStart)
            ptNoCell = __BuildControl__control11()
            parser.AddParsedSubObject(ptNoCell)
            patientLiteral = __BuildControl__control20()
            parser.AddParsedSubObject(patientLiteral)
            statusHidden = __BuildControl__control21()
            parser.AddParsedSubObject(statusHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                         " & vbCrLf & "                                            "))
            billedCheck = __BuildControl__control22()
            parser.AddParsedSubObject(billedCheck)
            parser.AddParsedSubObject(New LiteralControl(" " & vbCrLf & "                                        </td>" & vbCrLf & "                                         <td style="""">" & vbCrLf & vbCrLf & "                                            "))
            billedRemark = __BuildControl__control23()
            parser.AddParsedSubObject(billedRemark)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td style=""text-align:center"">" & vbCrLf & "                                             " & vbCrLf & "        " & vbCrLf & "                                            "))
            deliveredCheck = __BuildControl__control24()
            parser.AddParsedSubObject(deliveredCheck)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                         <td style="""">" & vbCrLf & "                                            "))
            deliveredRemark = __BuildControl__control25()
            parser.AddParsedSubObject(deliveredRemark)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                        <td>" & vbCrLf & "                                        "))
            viewButton = __BuildControl__control26()
            parser.AddParsedSubObject(viewButton)
            eyeCodeLiteral = __BuildControl__control27()
            parser.AddParsedSubObject(eyeCodeLiteral)
            eyeCodeHidden = __BuildControl__control28()
            parser.AddParsedSubObject(eyeCodeHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            doCodeHidden = __BuildControl__control29()
            parser.AddParsedSubObject(doCodeHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </td>" & vbCrLf & "                                    </tr>" & vbCrLf & "                                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control30(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </tbody> </table>" & vbCrLf & "                                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlRptrpatientlist() As Repeater
            Dim list As New Repeater()
            Rptrpatientlist = list
            list.TemplateControl = Me
            list.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control8))
            list.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control9))
            list.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control30))
            list.ID = "Rptrpatientlist"
            Return list
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control7(ByVal __ctrl As Control)
            Dim list As Repeater
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <div id=""DivPatLst"" style=""width: 100%;" & vbCrLf & "                            background-repeat: no-repeat;box-sizing:border-box"">" & vbCrLf & "                            "))
            list = __BuildControlRptrpatientlist()
            parser.AddParsedSubObject(list)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                          " & vbCrLf & "                        </div>" & vbCrLf & "                    "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control32() As AsyncPostBackTrigger
            Dim trigger As New AsyncPostBackTrigger()
            trigger.ControlID = "btnShow"
            Return trigger
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control33() As AsyncPostBackTrigger
            Dim trigger As New AsyncPostBackTrigger()
            trigger.ControlID = "btSave"
            trigger.EventName = "Click"
            Return trigger
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control31(ByVal __ctrl As UpdatePanelTriggerCollection)
            Dim showTrigger As AsyncPostBackTrigger = __BuildControl__control32()
            __ctrl.Add(showTrigger)
            Dim saveTrigger As AsyncPostBackTrigger = __BuildControl__control33()
            __ctrl.Add(saveTrigger)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlUpdatePanel1() As UpdatePanel
            Dim panel As New UpdatePanel()
            UpdatePanel1 = panel
            panel.TemplateControl = Me
            panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control7))
            panel.ID = "UpdatePanel1"
            ' The null-conditional call sets the style only when the panel implements
            ' IAttributeAccessor; otherwise the attribute is skipped without error.
            TryCast(CObj(panel), IAttributeAccessor)?.SetAttribute("style", "width: 100%;")
            __BuildControl__control31(panel.Triggers)
            Return panel
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtSave() As Button
            Dim btn As New Button()
            btSave = btn
            btn.TemplateControl = Me
            btn.ApplyStyleSheetSkin(Me)
            btn.ID = "btSave"
            btn.CssClass = "NewButton btnsav"
            btn.Text = "Save [Alt+S]"
            btn.UseSubmitBehavior = False
            btn.AccessKey = "s"
            CType(btn, IAttributeAccessor).SetAttribute("style", "height:30px;min-width:100px")
            Return btn
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control6(ByVal __ctrl As Control)
            Dim allRadio As HtmlInputRadioButton
            Dim showButton As Button
            Dim listPanel As UpdatePanel
            Dim saveButton As Button
            Dim pendingRadio, billedRadio, deliveredRadio As HtmlInputRadioButton
            Dim reqOrAprLabel, dateLabel As HtmlGenericControl
            Dim fromText As HtmlInputText
            Dim toLabel As HtmlGenericControl
            Dim toText As HtmlInputText
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(21634, 491, True))
            allRadio = __BuildControloptall()
            parser.AddParsedSubObject(allRadio)
            parser.AddParsedSubObject(New LiteralControl("<label" & vbCrLf & "                                    id=""lblall"" for=""optPending"" style=""font-weight: bold;"">All</label>" & vbCrLf & "                             "))
            pendingRadio = __BuildControloptpending()
            parser.AddParsedSubObject(pendingRadio)
            parser.AddParsedSubObject(New LiteralControl("<label" & vbCrLf & "                                    id=""lblpending"" for=""optPending"" style=""font-weight: bold;"">Pending</label>" & vbCrLf & "                                "))
            billedRadio = __BuildControloptbilled()
            parser.AddParsedSubObject(billedRadio)
            parser.AddParsedSubObject(New LiteralControl("<label" & vbCrLf & "                                    id=""lblReq"" for=""optBilled"" style=""font-weight: bold;"">Billed</label>" & vbCrLf & "                                "))
            deliveredRadio = __BuildControloptdelivered()
            parser.AddParsedSubObject(deliveredRadio)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(22125, 417, True))
            reqOrAprLabel = __BuildControlLalReqOrApr()
            parser.AddParsedSubObject(reqOrAprLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            dateLabel = __BuildControllbldate()
            parser.AddParsedSubObject(dateLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            fromText = __BuildControltxtReqFrom()
            parser.AddParsedSubObject(fromText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            toLabel = __BuildControlLabel1()
            parser.AddParsedSubObject(toLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            toText = __BuildControltxtReqTo()
            parser.AddParsedSubObject(toText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            showButton = __BuildControlbtnShow()
            parser.AddParsedSubObject(showButton)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(22542, 805, True))
            listPanel = __BuildControlUpdatePanel1()
            parser.AddParsedSubObject(listPanel)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(23347, 588, True))
            saveButton = __BuildControlbtSave()
            parser.AddParsedSubObject(saveButton)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(23935, 289, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlUpdatePanel2() As UpdatePanel
            Dim panel As New UpdatePanel()
            UpdatePanel2 = panel
            panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf __BuildControl__control6))
            panel.ID = "UpdatePanel2"
            Return panel
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlfrmspectaclelist() As HtmlForm
            Dim frm As New HtmlForm()
            frmspectaclelist = frm
            frm.ID = "frmspectaclelist"
            Dim manager As ScriptManager
            Dim progress As UpdateProgress
            Dim panel As UpdatePanel
            Dim parser As IParserAccessor = frm
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            manager = __BuildControlScriptManager1()
            parser.AddParsedSubObject(manager)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            progress = __BuildControlupdateProgress1()
            parser.AddParsedSubObject(progress)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(24224, 687, True))
            panel = __BuildControlUpdatePanel2()
            parser.AddParsedSubObject(panel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & vbCrLf & "       "))
            Return frm
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As emr_pendingspectacleissue_aspx)
            InitializeCulture()
            Dim head As HtmlHead
            Dim frm As HtmlForm
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            head = __BuildControlHead1()
            parser.AddParsedSubObject(head)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "   <body>" & vbCrLf & "    "))
            frm = __BuildControlfrmspectaclelist()
            parser.AddParsedSubObject(frm)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            AddWrappedFileDependencies(__fileDependencies)
            Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -316891613
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub

    End Class

End Namespace
