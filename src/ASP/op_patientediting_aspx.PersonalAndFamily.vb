Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    Partial Public Class op_patientediting_aspx
        Inherits Global.OP_PatientEditing

        ''' <summary>
        ''' Fills a row's cell collection with two cells in a fixed order. The cell from
        ''' __BuildControl__control33 is added first, so it renders as the left column; swapping the
        ''' two Add calls would swap the columns.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Sub __BuildControl__control32(cells As HtmlTableCellCollection)
            Dim firstCell As HtmlTableCell = __BuildControl__control33()
            cells.Add(firstCell)
            Dim secondCell As HtmlTableCell = __BuildControl__control34()
            cells.Add(secondCell)
        End Sub

        ''' <summary>
        ''' Builds the row with ID "tr1" and stores it in the tr1 field, so page code can reach this
        ''' row directly once the control tree is built.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControltr1() As HtmlTableRow
            Dim row As New HtmlTableRow()
            ' The field is set before the ID and cells are filled, so from here on it refers to
            ' this exact row instance, and the cell helper fills that same object.
            tr1 = row
            row.ID = "tr1"
            ' Passing row.Cells lets the helper add cells straight into this row's own collection;
            ' nothing is returned or copied back.
            __BuildControl__control32(row.Cells)
            Return row
        End Function

        ''' <summary>
        ''' Builds the employee ID text box: tab position 74, and at most 10 characters typed,
        ''' because the browser enforces MaxLength.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControltxtEmpID() As HtmlInputText
            Dim input As New HtmlInputText()
            txtEmpID = input
            ' SetAttribute writes into the control's Attributes collection, which renders each
            ' pair as an HTML attribute as written. This is how tabindex, placeholder, style,
            ' autocomplete and class reach the markup on an HTML control with no typed properties
            ' for them.
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtEmpID"
            CType(input, IAttributeAccessor).SetAttribute("tabindex", "74")
            ' On HtmlInputText the rendered name attribute is taken from the control's UniqueID,
            ' so this assignment does not change the key the browser posts the value under.
            input.Name = "txtEmpID"
            CType(input, IAttributeAccessor).SetAttribute("placeholder", "Emp. ID")
            ' At 20% width it shares the line with the relation box, which takes 46% plus a 4%
            ' right margin and floats right, so 20 + 46 + 4 = 70% of the container is used.
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 20%;")
            ' autocomplete off stops the browser from offering earlier typed values for this box;
            ' every text box in this file sets it the same way.
            CType(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
            input.MaxLength = 10
            CType(input, IAttributeAccessor).SetAttribute("class", "NewText")
            Return input
        End Function

        ''' <summary>
        ''' Builds the relation text box that follows the employee ID in tab order (75) and allows
        ''' up to 40 characters.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControltxtEmpRelation() As HtmlInputText
            Dim input As New HtmlInputText()
            txtEmpRelation = input
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtEmpRelation"
            CType(input, IAttributeAccessor).SetAttribute("tabindex", "75")
            input.Name = "txtEmpRelation"
            CType(input, IAttributeAccessor).SetAttribute("placeholder", "Emp. Relation")
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 46%;margin-right:4%;float:right")
            CType(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
            input.MaxLength = 40
            CType(input, IAttributeAccessor).SetAttribute("class", "NewText")
            Return input
        End Function

        ''' <summary>
        ''' Hidden input with only ID and type set, so it renders with an empty value; whatever it
        ''' posts back must have been written into it after rendering.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlhidEmpRelation() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidEmpRelation = hidden
            hidden.ID = "hidEmpRelation"
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            Return hidden
        End Function

        ''' <summary>
        ''' Builds the languages box. Uppercase text-transform changes only how text is displayed;
        ''' the posted value keeps the case the user typed, so server code must not assume capitals.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControltxtLangSpoken() As HtmlInputText
            Dim input As New HtmlInputText()
            txtLangSpoken = input
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtLangSpoken"
            CType(input, IAttributeAccessor).SetAttribute("tabindex", "76")
            input.Name = "txtLangSpoken"
            CType(input, IAttributeAccessor).SetAttribute("placeholder", "Languages Spoken")
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 94%; text-transform: uppercase;float:left")
            CType(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
            input.MaxLength = 100
            CType(input, IAttributeAccessor).SetAttribute("class", "NewText")
            ' data-manname and data-tab are custom data attributes emitted verbatim. Nothing in
            ' this file reads them, so they matter only to code that inspects the rendered markup,
            ' and their values must stay in step with that code.
            CType(input, IAttributeAccessor).SetAttribute("data-manname", "Ptc_Language")
            CType(input, IAttributeAccessor).SetAttribute("data-tab", "second")
            Return input
        End Function

        ''' <summary>
        ''' Builds the blood group box, capped at 8 characters, at tab position 77, with its own
        ''' data-manname value Bg_Code.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControltxtBloodGroup() As HtmlInputText
            Dim input As New HtmlInputText()
            txtBloodGroup = input
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtBloodGroup"
            input.Name = "txtBloodGroup"
            CType(input, IAttributeAccessor).SetAttribute("tabindex", "77")
            CType(input, IAttributeAccessor).SetAttribute("placeholder", "Blood Group")
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 94%;float:left")
            CType(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
            input.MaxLength = 8
            CType(input, IAttributeAccessor).SetAttribute("class", "NewText")
            CType(input, IAttributeAccessor).SetAttribute("data-manname", "Bg_Code")
            CType(input, IAttributeAccessor).SetAttribute("data-tab", "second")
            Return input
        End Function

        ''' <summary>
        ''' Same shape as the other hidden inputs: an ID and a type, with no value, so it starts out
        ''' empty.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlhidBloodGroup() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidBloodGroup = hidden
            hidden.ID = "hidBloodGroup"
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            Return hidden
        End Function

        ''' <summary>
        ''' Builds the guardian box at 37% width and tab 78. With the relation box (38% plus a 4%
        ''' margin, floated right), the pair spans 37 + 38 + 4 = 79% of the container.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControltxtGuardian() As HtmlInputText
            Dim input As New HtmlInputText()
            txtGuardian = input
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtGuardian"
            input.Name = "txtGuardian"
            CType(input, IAttributeAccessor).SetAttribute("placeholder", "Guardian")
            CType(input, IAttributeAccessor).SetAttribute("tabindex", "78")
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 37%; text-transform: uppercase;")
            CType(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
            input.MaxLength = 100
            CType(input, IAttributeAccessor).SetAttribute("class", "NewText")
            CType(input, IAttributeAccessor).SetAttribute("data-manname", "Ptc_Guardian")
            CType(input, IAttributeAccessor).SetAttribute("data-tab", "second")
            Return input
        End Function

        ''' <summary>
        ''' Builds the guardian relation box: 40 characters, tab 79, floated right so it sits on the
        ''' same line as txtGuardian.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControltxtGuardRelation() As HtmlInputText
            Dim input As New HtmlInputText()
            txtGuardRelation = input
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtGuardRelation"
            input.Name = "txtGuardRelation"
            CType(input, IAttributeAccessor).SetAttribute("placeholder", "Guardian")
            CType(input, IAttributeAccessor).SetAttribute("tabindex", "79")
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 38%;margin-right:4%; text-transform: uppercase;float:right")
            CType(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
            input.MaxLength = 40
            CType(input, IAttributeAccessor).SetAttribute("class", "NewText")
            ' This box's data-manname value is Ptc_Guard_Recode, distinct from the Ptc_Guardian
            ' used on the box before it.
            CType(input, IAttributeAccessor).SetAttribute("data-manname", "Ptc_Guard_Recode")
            CType(input, IAttributeAccessor).SetAttribute("data-tab", "second")
            Return input
        End Function

        ''' <summary>
        ''' Hidden input built with only ID and type, like the other hidden inputs here.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlhidGuardRelation() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidGuardRelation = hidden
            hidden.ID = "hidGuardRelation"
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            Return hidden
        End Function

        ''' <summary>
        ''' Builds the father's name box: up to 100 characters, 94% wide and floated left, tab 80.
        ''' The mother's name box below uses identical styling at tab 81.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControltxtfathername() As HtmlInputText
            Dim input As New HtmlInputText()
            txtfathername = input
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtfathername"
            input.Name = "txtfathername"
            CType(input, IAttributeAccessor).SetAttribute("placeholder", "Father's Name")
            CType(input, IAttributeAccessor).SetAttribute("tabindex", "80")
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 94%; text-transform: uppercase;float:left")
            CType(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
            input.MaxLength = 100
            CType(input, IAttributeAccessor).SetAttribute("class", "NewText")
            CType(input, IAttributeAccessor).SetAttribute("data-manname", "Ptc_Fathername")
            CType(input, IAttributeAccessor).SetAttribute("data-tab", "second")
            Return input
        End Function

        ''' <summary>
        ''' Same settings as the father's name box apart from its ID, placeholder, tab position and
        ''' data-manname value.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControltxtmothername() As HtmlInputText
            Dim input As New HtmlInputText()
            txtmothername = input
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtmothername"
            input.Name = "txtmothername"
            CType(input, IAttributeAccessor).SetAttribute("placeholder", "Mother's Name")
            CType(input, IAttributeAccessor).SetAttribute("tabindex", "81")
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 94%; text-transform: uppercase;float:left")
            CType(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
            input.MaxLength = 100
            CType(input, IAttributeAccessor).SetAttribute("class", "NewText")
            CType(input, IAttributeAccessor).SetAttribute("data-manname", "Ptc_Mothername")
            CType(input, IAttributeAccessor).SetAttribute("data-tab", "second")
            Return input
        End Function

        ''' <summary>
        ''' Builds the annual income box, which accepts at most 10 characters. The largest all-digit
        ''' value that fits is 9999999999, which is larger than a 32-bit Integer can hold, so server
        ''' code parsing it needs a wider type.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControltxtPtAnnIncome() As HtmlInputText
            Dim input As New HtmlInputText()
            txtPtAnnIncome = input
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtPtAnnIncome"
            CType(input, IAttributeAccessor).SetAttribute("tabindex", "82")
            input.Name = "txtPtAnnIncome"
            input.MaxLength = 10
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 94%;float:left")
            CType(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
            ' The inline handler returns whatever NumbersOnly returns. As with any inline keypress
            ' handler, a false return cancels the key, so that character is not inserted.
            CType(input, IAttributeAccessor).SetAttribute("onkeypress", "return NumbersOnly(event);")
            CType(input, IAttributeAccessor).SetAttribute("placeholder", "Annual Income")
            CType(input, IAttributeAccessor).SetAttribute("class", "NewText")
            Return input
        End Function

        ''' <summary>
        ''' Builds the religion box: 30 characters, tab 83, carrying the data-manname value Rl_Code
        ''' for whatever reads the markup.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControltxtReligion() As HtmlInputText
            Dim input As New HtmlInputText()
            txtReligion = input
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtReligion"
            CType(input, IAttributeAccessor).SetAttribute("tabindex", "83")
            input.Name = "txtReligion"
            CType(input, IAttributeAccessor).SetAttribute("placeholder", "Religion")
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 94%;float:left")
            CType(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
            input.MaxLength = 30
            CType(input, IAttributeAccessor).SetAttribute("class", "NewText")
            CType(input, IAttributeAccessor).SetAttribute("data-manname", "Rl_Code")
            CType(input, IAttributeAccessor).SetAttribute("data-tab", "second")
            Return input
        End Function

        ''' <summary>
        ''' Hidden input with no initial value; only its ID and type are set.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlhidReligion() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidReligion = hidden
            hidden.ID = "hidReligion"
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            Return hidden
        End Function

        ''' <summary>
        ''' Builds the official employee ID box: 15 characters, shown in uppercase, and with no data
        ''' attributes, unlike the religion box before it.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControltxtOffEmpId() As HtmlInputText
            Dim input As New HtmlInputText()
            txtOffEmpId = input
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtOffEmpId"
            CType(input, IAttributeAccessor).SetAttribute("tabindex", "84")
            input.Name = "txtOffEmpId"
            CType(input, IAttributeAccessor).SetAttribute("placeholder", "Official Emp Id")
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 94%; text-transform: uppercase;float:left")
            CType(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
            input.MaxLength = 15
            CType(input, IAttributeAccessor).SetAttribute("class", "NewText")
            Return input
        End Function

        ''' <summary>
        ''' Builds the marital status box. Its tabindex jumps from 84 to 87, and browsers visit
        ''' lower positive tabindex values first, so any element holding 85 or 86 is reached between
        ''' txtOffEmpId and this box.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControltxtMaritalStatus() As HtmlInputText
            Dim input As New HtmlInputText()
            txtMaritalStatus = input
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtMaritalStatus"
            CType(input, IAttributeAccessor).SetAttribute("tabindex", "87")
            input.Name = "txtMaritalStatus"
            CType(input, IAttributeAccessor).SetAttribute("placeholder", "Marrital Status")
            CType(input, IAttributeAccessor).SetAttribute("style", "text-transform: uppercase;")
            CType(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
            input.MaxLength = 30
            ' The class list gives the box both NewText and PersonelRight. No inline width is set
            ' here, so its width comes only from stylesheet rules for those classes.
            CType(input, IAttributeAccessor).SetAttribute("class", "NewText PersonelRight")
            CType(input, IAttributeAccessor).SetAttribute("data-manname", "Ms_Code")
            CType(input, IAttributeAccessor).SetAttribute("data-tab", "second")
            Return input
        End Function

        ''' <summary>
        ''' Hidden input with an ID and type only, so it renders empty.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlhidMaritalStatus() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidMaritalStatus = hidden
            hidden.ID = "hidMaritalStatus"
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            Return hidden
        End Function

        ''' <summary>
        ''' Builds the spouse name box: 75 characters, tab 88, using the same two-class styling as
        ''' the marital status box.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControltxtSpouse() As HtmlInputText
            Dim input As New HtmlInputText()
            txtSpouse = input
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtSpouse"
            CType(input, IAttributeAccessor).SetAttribute("tabindex", "88")
            input.Name = "txtSpouse"
            CType(input, IAttributeAccessor).SetAttribute("placeholder", "Spouse")
            CType(input, IAttributeAccessor).SetAttribute("style", "text-transform: uppercase;")
            CType(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
            input.MaxLength = 75
            CType(input, IAttributeAccessor).SetAttribute("class", "NewText PersonelRight")
            Return input
        End Function

        ''' <summary>
        ''' Builds the spouse occupation box: 30 characters, tab 89, uppercase display only.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControltxtSpOccupation() As HtmlInputText
            Dim input As New HtmlInputText()
            txtSpOccupation = input
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtSpOccupation"
            CType(input, IAttributeAccessor).SetAttribute("tabindex", "89")
            input.Name = "txtSpOccupation"
            CType(input, IAttributeAccessor).SetAttribute("placeholder", "Spouse's Occupation")
            CType(input, IAttributeAccessor).SetAttribute("style", "text-transform: uppercase;")
            CType(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
            input.MaxLength = 30
            CType(input, IAttributeAccessor).SetAttribute("class", "NewText PersonelRight")
            Return input
        End Function

        ''' <summary>
        ''' Hidden input that starts empty; only its ID and type are set.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlhidSpOccupation() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidSpOccupation = hidden
            hidden.ID = "hidSpOccupation"
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            Return hidden
        End Function

        ''' <summary>
        ''' Builds the spouse blood group box, with the same 8-character cap as the patient's blood
        ''' group box, at tab 90.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControltxtSpBloodGroup() As HtmlInputText
            Dim input As New HtmlInputText()
            txtSpBloodGroup = input
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtSpBloodGroup"
            CType(input, IAttributeAccessor).SetAttribute("tabindex", "90")
            ' Because the rendered name comes from the UniqueID, the lowercase "g" written here
            ' never reaches the markup; the posted key follows the ID's casing.
            input.Name = "txtSpBloodgroup"
            CType(input, IAttributeAccessor).SetAttribute("placeholder", "Spouse's Bloodgroup")
            CType(input, IAttributeAccessor).SetAttribute("style", "text-transform: uppercase;")
            CType(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
            input.MaxLength = 8
            CType(input, IAttributeAccessor).SetAttribute("class", "NewText PersonelRight")
            Return input
        End Function

        ''' <summary>
        ''' Hidden input with only an ID and type, following the same pattern as the others.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlhidSpBloodGroup() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidSpBloodGroup = hidden
            hidden.ID = "hidSpBloodGroup"
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            Return hidden
        End Function

        ''' <summary>
        ''' Builds a label element. HtmlGenericControl with tag "label" renders a &lt;label&gt; with
        ''' this ID, and no "for" attribute is set, so clicking it does not move focus to any input.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControllblPatient() As HtmlGenericControl
            Dim label As New HtmlGenericControl("label")
            lblPatient = label
            label.ID = "lblPatient"
            Dim parser As IParserAccessor = label
            ' The caption is added as a child LiteralControl, the same path parsed markup content
            ' takes. Changing the text at run time therefore means replacing the children or
            ' setting InnerText, not setting an attribute.
            parser.AddParsedSubObject(New LiteralControl("Patient"))
            Return label
        End Function

        ''' <summary>
        ''' Same construction as lblPatient, with the caption "Spouse".
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControllblSpouse() As HtmlGenericControl
            Dim label As New HtmlGenericControl("label")
            lblSpouse = label
            label.ID = "lblSpouse"
            Dim parser As IParserAccessor = label
            parser.AddParsedSubObject(New LiteralControl("Spouse"))
            Return label
        End Function

        ''' <summary>
        ''' Blank option: Value "" and no Text. ListItem.Text falls back to Value when unset, so it
        ''' shows as an empty entry; being first, it is what the list shows and posts when nothing
        ''' has been selected.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control36() As ListItem
            Dim item As New ListItem()
            item.Value = ""
            Return item
        End Function

        ''' <summary>
        ''' Option posting "P" and showing "+Ve".
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control37() As ListItem
            Dim item As New ListItem()
            item.Value = "P"
            item.Text = "+Ve"
            Return item
        End Function

        ''' <summary>
        ''' Option posting "N" and showing "-Ve".
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control38() As ListItem
            Dim item As New ListItem()
            item.Value = "N"
            item.Text = "-Ve"
            Return item
        End Function

        ''' <summary>
        ''' Adds the blank, "+Ve" and "-Ve" options in that order. The order fixes both the display
        ''' order and the indexes 0, 1 and 2, so any code using SelectedIndex depends on it.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Sub __BuildControl__control35(items As ListItemCollection)
            Dim emptyItem As ListItem = __BuildControl__control36()
            items.Add(emptyItem)
            Dim positiveItem As ListItem = __BuildControl__control37()
            items.Add(positiveItem)
            Dim negativeItem As ListItem = __BuildControl__control38()
            items.Add(negativeItem)
        End Sub

        ''' <summary>
        ''' Builds the patient's Rh status drop-down, filled with the blank, P and N options, at tab
        ''' position 91.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlddlPtRhStatus() As DropDownList
            Dim list As New DropDownList()
            ddlPtRhStatus = list
            ' The skin is applied before any property is set, so the width, CssClass and TabIndex
            ' assigned afterwards win over skin values; moving this call later would let the skin
            ' overwrite them.
            list.ApplyStyleSheetSkin(Me)
            list.ID = "ddlPtRhStatus"
            ' A Unit of 35 in Percentage renders as width:35%.
            Dim width As New Unit(35.0R, UnitType.Percentage)
            list.Width = width
            list.CssClass = "NewText"
            list.TabIndex = CShort(91)
            ' The Items collection exists as soon as the list is constructed, so it can be filled
            ' here after the other properties are set.
            __BuildControl__control35(list.Items)
            Return list
        End Function

        ''' <summary>
        ''' The spouse list gets its own ListItem instances rather than sharing the patient's.
        ''' Selected is stored on the ListItem itself, so shared items would tie one list's
        ''' selection to the other's.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control40() As ListItem
            Dim item As New ListItem()
            item.Value = ""
            Return item
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control41() As ListItem
            Dim item As New ListItem()
            item.Value = "P"
            item.Text = "+Ve"
            Return item
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control42() As ListItem
            Dim item As New ListItem()
            item.Value = "N"
            item.Text = "-Ve"
            Return item
        End Function

        ''' <summary>
        ''' Same three options in the same order as the patient list, so index 1 means "P" and index
        ''' 2 means "N" in both lists.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Sub __BuildControl__control39(items As ListItemCollection)
            Dim emptyItem As ListItem = __BuildControl__control40()
            items.Add(emptyItem)
            Dim positiveItem As ListItem = __BuildControl__control41()
            items.Add(positiveItem)
            Dim negativeItem As ListItem = __BuildControl__control42()
            items.Add(negativeItem)
        End Sub

        ''' <summary>
        ''' Builds the spouse Rh status drop-down: same width, class and skin handling as the
        ''' patient list, at tab 92.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlddlSpRhStatus() As DropDownList
            Dim list As New DropDownList()
            ddlSpRhStatus = list
            list.ApplyStyleSheetSkin(Me)
            list.ID = "ddlSpRhStatus"
            Dim width As New Unit(35.0R, UnitType.Percentage)
            list.Width = width
            list.CssClass = "NewText"
            list.TabIndex = CShort(92)
            __BuildControl__control39(list.Items)
            Return list
        End Function

        ''' <summary>
        ''' Builds the patient age box. MaxLength 2 limits typed input to two characters, so the
        ''' highest age that can be entered is 99 and "100" is cut off at "10".
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControltxtPtAge() As HtmlInputText
            Dim input As New HtmlInputText()
            txtPtAge = input
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtPtAge"
            CType(input, IAttributeAccessor).SetAttribute("tabindex", "93")
            input.Name = "txtPtAge"
            input.MaxLength = 2
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 30%;")
            CType(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
            ' Keystrokes are screened by the same NumbersOnly handler as the annual income box, so
            ' only the characters it accepts reach the box.
            CType(input, IAttributeAccessor).SetAttribute("onkeypress", "return NumbersOnly(event);")
            CType(input, IAttributeAccessor).SetAttribute("placeholder", "Age")
            CType(input, IAttributeAccessor).SetAttribute("class", "NewText")
            Return input
        End Function

        ''' <summary>
        ''' Builds the spouse age box with the same two-character limit and handler, at tab 94, the
        ''' highest tab position set in this file.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControltxtSpAge() As HtmlInputText
            Dim input As New HtmlInputText()
            txtSpAge = input
            CType(input, IAttributeAccessor).SetAttribute("type", "text")
            input.ID = "txtSpAge"
            CType(input, IAttributeAccessor).SetAttribute("tabindex", "94")
            input.Name = "txtSpAge"
            input.MaxLength = 2
            CType(input, IAttributeAccessor).SetAttribute("style", "width: 30%;")
            CType(input, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(input, IAttributeAccessor).SetAttribute("onkeypress", "return NumbersOnly(event);")
            CType(input, IAttributeAccessor).SetAttribute("placeholder", "Age")
            CType(input, IAttributeAccessor).SetAttribute("class", "NewText")
            Return input
        End Function

    End Class
End Namespace
