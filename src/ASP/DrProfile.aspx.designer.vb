Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()> _
    Public Class pp_drprofile_aspx
        Inherits Global.PP_DrProfile

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/PP/DrProfile.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies(1) As String
                dependencies(0) = "~/PP/DrProfile.aspx"
                dependencies(1) = "~/PP/DrProfile.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            Me.Server.ScriptTimeout = 30000000
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control3() As HtmlMeta
            Dim __ctrl As New HtmlMeta()
            CType(__ctrl, IAttributeAccessor).SetAttribute("http-equiv", "Content-Type")
            __ctrl.Content = "text/html; charset=utf-8"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control4() As HtmlTitle
            Dim __ctrl As New HtmlTitle()
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl("Jalvoria :: Patient Portal "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control5() As HtmlMeta
            Dim __ctrl As New HtmlMeta()
            CType(__ctrl, IAttributeAccessor).SetAttribute("charset", "utf-8")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control6() As HtmlMeta
            Dim __ctrl As New HtmlMeta()
            CType(__ctrl, IAttributeAccessor).SetAttribute("http-equiv", "X-UA-Compatible")
            __ctrl.Content = "IE=Edge;chrome=1"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control7() As HtmlMeta
            Dim __ctrl As New HtmlMeta()
            __ctrl.Name = "description"
            __ctrl.Content = "Jalvoria Patient Portal- Login Screen"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control8() As HtmlLink
            Dim __ctrl As New HtmlLink()
            __ctrl.Href = "css/inner_css.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control9() As HtmlLink
            Dim __ctrl As New HtmlLink()
            __ctrl.Href = "css/buttons.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control10() As HtmlLink
            Dim __ctrl As New HtmlLink()
            __ctrl.Href = "css/responsive.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control11() As HtmlMeta
            Dim __ctrl As New HtmlMeta()
            __ctrl.Name = "viewport"
            __ctrl.Content = "width=device-width, initial-scale=1"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control12() As HtmlLink
            Dim __ctrl As New HtmlLink()
            __ctrl.Href = "CSS/liquid-slider.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control13() As HtmlLink
            Dim __ctrl As New HtmlLink()
            __ctrl.Href = "CSS/animate.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control14() As HtmlLink
            Dim __ctrl As New HtmlLink()
            __ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControl__control2() As HtmlHead
            Dim __ctrl As New HtmlHead("head")
            Dim contentTypeMeta As HtmlMeta = Me.__BuildControl__control3()
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(contentTypeMeta)
            Dim pageTitle As HtmlTitle = Me.__BuildControl__control4()
            __parser.AddParsedSubObject(pageTitle)
            Dim charsetMeta As HtmlMeta = Me.__BuildControl__control5()
            __parser.AddParsedSubObject(charsetMeta)
            Dim compatibleMeta As HtmlMeta = Me.__BuildControl__control6()
            __parser.AddParsedSubObject(compatibleMeta)
            Dim descriptionMeta As HtmlMeta = Me.__BuildControl__control7()
            __parser.AddParsedSubObject(descriptionMeta)
            Dim innerCssLink As HtmlLink = Me.__BuildControl__control8()
            __parser.AddParsedSubObject(innerCssLink)
            Dim buttonsCssLink As HtmlLink = Me.__BuildControl__control9()
            __parser.AddParsedSubObject(buttonsCssLink)
            Dim responsiveCssLink As HtmlLink = Me.__BuildControl__control10()
            __parser.AddParsedSubObject(responsiveCssLink)
            Dim viewportMeta As HtmlMeta = Me.__BuildControl__control11()
            __parser.AddParsedSubObject(viewportMeta)
            Dim sliderCssLink As HtmlLink = Me.__BuildControl__control12()
            __parser.AddParsedSubObject(sliderCssLink)
            Dim animateCssLink As HtmlLink = Me.__BuildControl__control13()
            __parser.AddParsedSubObject(animateCssLink)
            Dim jqueryUiCssLink As HtmlLink = Me.__BuildControl__control14()
            __parser.AddParsedSubObject(jqueryUiCssLink)
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__Render__control2))
            Return __ctrl
        End Function

        Private Sub __Render__control2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            parameterContainer.Controls(0).RenderControl(__w)
            parameterContainer.Controls(1).RenderControl(__w)
            parameterContainer.Controls(2).RenderControl(__w)
            parameterContainer.Controls(3).RenderControl(__w)
            parameterContainer.Controls(4).RenderControl(__w)
            parameterContainer.Controls(5).RenderControl(__w)
            parameterContainer.Controls(6).RenderControl(__w)
            parameterContainer.Controls(7).RenderControl(__w)
            parameterContainer.Controls(8).RenderControl(__w)
            parameterContainer.Controls(9).RenderControl(__w)
            parameterContainer.Controls(10).RenderControl(__w)
            __w.Write(vbCrLf & "    <script type=""text/javascript"" src=""../jqueryui/js/jquery-1.9.0.js""></script>" & vbCrLf & "    ")
            parameterContainer.Controls(11).RenderControl(__w)
            Me.WriteUTF8ResourceString(__w, 0, 7014, True)
            __w.Write(sAllowedTypes)
            Me.WriteUTF8ResourceString(__w, 7014, 3663, True)
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim __ctrl As New ScriptManager()
            Me.ScriptManager1 = __ctrl
            __ctrl.ID = "ScriptManager1"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlhidpuncode() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            Me.hidpuncode = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidpuncode"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlhidfinaldata() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            Me.hidfinaldata = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidfinaldata"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlhidfilename() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            Me.hidfilename = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidfilename"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlhidVirtualPath() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            Me.hidVirtualPath = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidVirtualPath"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlhidptno() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            Me.hidptno = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidptno"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlhidOTPgenerationRequired() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            Me.hidOTPgenerationRequired = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidOTPgenerationRequired"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlhidmobilenumber() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            Me.hidmobilenumber = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidmobilenumber"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlhidmobverified() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            Me.hidmobverified = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hidmobverified"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlcmbHospital() As DropDownList
            Dim __ctrl As New DropDownList()
            Me.cmbHospital = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "cmbHospital"
            __ctrl.AutoPostBack = True
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "input_option")
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "width: 100%")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlcmbDoctor() As DropDownList
            Dim __ctrl As New DropDownList()
            Me.cmbDoctor = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.CssClass = "input_option"
            __ctrl.ID = "cmbDoctor"
            __ctrl.AutoPostBack = True
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControltxtprofile() As Global.CKEditor.NET.CKEditorControl
            Dim __ctrl As New Global.CKEditor.NET.CKEditorControl()
            Me.txtprofile = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.TabIndex = 10
            __ctrl.ID = "txtprofile"
            __ctrl.MaxLength = 4000
            __ctrl.BasePath = "~/ckeditor"
            __ctrl.CssClass = "Mandatory"
            __ctrl.ExtraPlugins = "font,justify,indentblock"
            __ctrl.Height = New Unit(130.0R, UnitType.Pixel)
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control16(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                Please wait" & vbCrLf & "                                <img src=""img/loading.gif"" alt=""ajaxloader"" height=""20""/>" & vbCrLf & "                            "))
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControlUpdateProgress2() As UpdateProgress
            Dim __ctrl As New UpdateProgress()
            Me.UpdateProgress2 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control16))
            __ctrl.ID = "UpdateProgress2"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlImage1() As Image
            Dim __ctrl As New Image()
            Me.Image1 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "Image1"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 90px;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlhidsavedfilename() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            Me.hidsavedfilename = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "hidsavedfilename"
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlbtnAttach() As HtmlInputButton
            Dim __ctrl As New HtmlInputButton()
            Me.btnAttach = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "button")
            __ctrl.ID = "btnAttach"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "top: -32px; left: 8%;text-align:center;    width: 40%;")
            __ctrl.Value = "Upload Photo"
            CType(__ctrl, IAttributeAccessor).SetAttribute("tabindex", "12")
            CType(__ctrl, IAttributeAccessor).SetAttribute("title", "Click Here To Update profile Photo")
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "ActionButton")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControldivmessage() As HtmlGenericControl
            Dim __ctrl As New HtmlGenericControl("div")
            Me.divmessage = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "divMessage")
            __ctrl.ID = "divmessage"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "display: none;")
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        Data Updated Successfully"))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlFupFname() As FileUpload
            Dim __ctrl As New FileUpload()
            Me.FupFname = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "FupFname"
            __ctrl.CssClass = "Mandatory"
            __ctrl.Width = New Unit(70.0R, UnitType.Percentage)
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "border: #9c9c9e 1px solid;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlhidfile() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            Me.hidfile = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "hidfile"
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlSpan1() As HtmlGenericControl
            Dim __ctrl As New HtmlGenericControl("span")
            Me.Span1 = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "Span1"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "color: Red")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlbtSave() As HtmlInputButton
            Dim __ctrl As New HtmlInputButton()
            Me.btSave = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "Button")
            __ctrl.ID = "btSave"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "ActionButton")
            CType(__ctrl, IAttributeAccessor).SetAttribute("onclick", "UploadFile();")
            __ctrl.Value = "Upload"
            CType(__ctrl, IAttributeAccessor).SetAttribute("tooltip", "Upload")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlbtnClose() As HtmlInputButton
            Dim __ctrl As New HtmlInputButton()
            Me.btnClose = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "Button")
            __ctrl.ID = "btnClose"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "ActionButton")
            __ctrl.Value = "Close"
            CType(__ctrl, IAttributeAccessor).SetAttribute("tooltip", "Close")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlbtnUpload() As Button
            Dim __ctrl As New Button()
            Me.btnUpload = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ApplyStyleSheetSkin(Me)
            __ctrl.ID = "btnUpload"
            __ctrl.CssClass = "ActionButton"
            CType(__ctrl, IAttributeAccessor).SetAttribute("Style", "top: 3px; width: 100px; display: none;")
            __ctrl.Text = " Save "
            __ctrl.UseSubmitBehavior = False
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControldivmsg() As HtmlGenericControl
            Dim __ctrl As New HtmlGenericControl("div")
            Me.divmsg = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "divmsg"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "divMessage")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "display: none;    margin-top: 2%;")
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                " & vbCrLf & "                            "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control17(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    <div style=""width: 90%;text-align: center;"">" & vbCrLf & "                                   <b>File Name  </b> " & vbCrLf & vbCrLf & "                                "))
            Dim fileUploadControl As FileUpload = Me.__BuildControlFupFname()
            __parser.AddParsedSubObject(fileUploadControl)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    "))
            Dim hidfileControl As HtmlInputHidden = Me.__BuildControlhidfile()
            __parser.AddParsedSubObject(hidfileControl)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10677, 306, True))
            Dim span1Control As HtmlGenericControl = Me.__BuildControlSpan1()
            __parser.AddParsedSubObject(span1Control)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    <div style=""text-align:center;"">" & vbCrLf & "                                     "))
            Dim saveButton As HtmlInputButton = Me.__BuildControlbtSave()
            __parser.AddParsedSubObject(saveButton)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
            Dim closeButton As HtmlInputButton = Me.__BuildControlbtnClose()
            __parser.AddParsedSubObject(closeButton)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </div>" & vbCrLf & "                                     "))
            Dim uploadButton As Button = Me.__BuildControlbtnUpload()
            __parser.AddParsedSubObject(uploadButton)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                      "))
            Dim divmsgControl As HtmlGenericControl = Me.__BuildControldivmsg()
            __parser.AddParsedSubObject(divmsgControl)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                "))
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControlUpdatePanel1() As UpdatePanel
            Dim __ctrl As New UpdatePanel()
            Me.UpdatePanel1 = __ctrl
            __ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control17))
            __ctrl.ID = "UpdatePanel1"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControldivFiledialog() As HtmlGenericControl
            Dim __ctrl As New HtmlGenericControl("div")
            Me.divFiledialog = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "divFiledialog"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "LGBorder EntryDiv content_box LGShadow")
            __ctrl.Visible = False
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 35%; color: black; height: 170px; min-height: 107px;  margin-left: 25%; margin-right: auto;  ")
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <h2 class='EntryDivH3'> Upload Photo</h2>" & vbCrLf & "                       <div style=""width: 100%;"">" & vbCrLf & "                            "))
            Dim uploadPanel As UpdatePanel = Me.__BuildControlUpdatePanel1()
            __parser.AddParsedSubObject(uploadPanel)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                         " & vbCrLf & "                        </div>" & vbCrLf & "                       " & vbCrLf & "                    "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlupdatecontact() As HtmlInputButton
            Dim __ctrl As New HtmlInputButton()
            Me.updatecontact = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "button")
            __ctrl.ID = "updatecontact"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "display: none;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlupdatepassword() As HtmlInputButton
            Dim __ctrl As New HtmlInputButton()
            Me.updatepassword = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "button")
            __ctrl.ID = "updatepassword"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "display: none;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControl__control15(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim hidpuncodeControl As HtmlInputHidden = Me.__BuildControlhidpuncode()
            __parser.AddParsedSubObject(hidpuncodeControl)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                  "))
            Dim hidfinaldataControl As HtmlInputHidden = Me.__BuildControlhidfinaldata()
            __parser.AddParsedSubObject(hidfinaldataControl)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                  "))
            Dim hidfilenameControl As HtmlInputHidden = Me.__BuildControlhidfilename()
            __parser.AddParsedSubObject(hidfilenameControl)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                  "))
            Dim hidVirtualPathControl As HtmlInputHidden = Me.__BuildControlhidVirtualPath()
            __parser.AddParsedSubObject(hidVirtualPathControl)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim hidptnoControl As HtmlInputHidden = Me.__BuildControlhidptno()
            __parser.AddParsedSubObject(hidptnoControl)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim hidOTPgenerationRequiredControl As HtmlInputHidden = Me.__BuildControlhidOTPgenerationRequired()
            __parser.AddParsedSubObject(hidOTPgenerationRequiredControl)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                   "))
            Dim hidmobilenumberControl As HtmlInputHidden = Me.__BuildControlhidmobilenumber()
            __parser.AddParsedSubObject(hidmobilenumberControl)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     "))
            Dim hidmobverifiedControl As HtmlInputHidden = Me.__BuildControlhidmobverified()
            __parser.AddParsedSubObject(hidmobverifiedControl)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10983, 353, True))
            Dim hospitalList As DropDownList = Me.__BuildControlcmbHospital()
            __parser.AddParsedSubObject(hospitalList)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "                    <div class=""option_box"" style=""width: 85%;"">" & vbCrLf & "                        <p>" & vbCrLf & "                            Doctor" & vbCrLf & "                        </p>" & vbCrLf & "                        "))
            Dim doctorList As DropDownList = Me.__BuildControlcmbDoctor()
            __parser.AddParsedSubObject(doctorList)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(11336, 296, True))
            Dim profileEditor As Global.CKEditor.NET.CKEditorControl = Me.__BuildControltxtprofile()
            __parser.AddParsedSubObject(profileEditor)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(11632, 531, True))
            Dim progressControl As UpdateProgress = Me.__BuildControlUpdateProgress2()
            __parser.AddParsedSubObject(progressControl)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(12163, 414, True))
            Dim photoImage As Image = Me.__BuildControlImage1()
            __parser.AddParsedSubObject(photoImage)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                 "))
            Dim hidsavedfilenameControl As HtmlInputHidden = Me.__BuildControlhidsavedfilename()
            __parser.AddParsedSubObject(hidsavedfilenameControl)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <br />" & vbCrLf & "                              "))
            Dim attachButton As HtmlInputButton = Me.__BuildControlbtnAttach()
            __parser.AddParsedSubObject(attachButton)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </div>" & vbCrLf & "                        " & vbCrLf & "                        </div>" & vbCrLf & "                  <div class=""clear"">" & vbCrLf & "                    </div>" & vbCrLf & "                    "))
            Dim divmessageControl As HtmlGenericControl = Me.__BuildControldivmessage()
            __parser.AddParsedSubObject(divmessageControl)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <div class=""clear"" style=""border-bottom: 1px solid #fff;"">" & vbCrLf & "                    </div>" & vbCrLf & "                </div>" & vbCrLf & "                </div>" & vbCrLf & "                 "))
            Dim divFiledialogControl As HtmlGenericControl = Me.__BuildControldivFiledialog()
            __parser.AddParsedSubObject(divFiledialogControl)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "              " & vbCrLf & "                "))
            Dim updatecontactButton As HtmlInputButton = Me.__BuildControlupdatecontact()
            __parser.AddParsedSubObject(updatecontactButton)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            Dim updatepasswordButton As HtmlInputButton = Me.__BuildControlupdatepassword()
            __parser.AddParsedSubObject(updatepasswordButton)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
        End Sub

        <DebuggerNonUserCode()> _
        Private Function __BuildControlUpdatePanle1() As UpdatePanel
            Dim __ctrl As New UpdatePanel()
            Me.UpdatePanle1 = __ctrl
            __ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control15))
            __ctrl.ID = "UpdatePanle1"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Function __BuildControlform1() As HtmlForm
            Dim __ctrl As New HtmlForm()
            Me.form1 = __ctrl
            __ctrl.ID = "form1"
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Dim scriptManagerControl As ScriptManager = Me.__BuildControlScriptManager1()
            __parser.AddParsedSubObject(scriptManagerControl)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <div class=""content_box"">" & vbCrLf & "        <h2>Doctor Profile</h2>" & vbCrLf & "        "))
            Dim mainPanel As UpdatePanel = Me.__BuildControlUpdatePanle1()
            __parser.AddParsedSubObject(mainPanel)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <div class=""clear"">" & vbCrLf & "        </div>" & vbCrLf & "      " & vbCrLf & "    </div>" & vbCrLf & "    "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()> _
        Private Sub __BuildControlTree(ByVal __ctrl As pp_drprofile_aspx)
            Me.InitializeCulture()
            Dim __parser As IParserAccessor = CType(__ctrl, IParserAccessor)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            Dim headControl As HtmlHead = Me.__BuildControl__control2()
            __parser.AddParsedSubObject(headControl)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
            Dim formControl As HtmlForm = Me.__BuildControlform1()
            __parser.AddParsedSubObject(formControl)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()> _
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()> _
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1445539177
        End Function

        <DebuggerNonUserCode()> _
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
