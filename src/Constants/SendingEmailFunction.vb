' Collects fixed strings used around email sending and nearby forms. Most are names of event
' handlers or helper functions, often paired by naming with a readable error message whose
' constant adds "_MSG". The rest are mode keywords, HTML attribute text and recipient summary
' labels. Every member is a Public Const String, so the class holds no state and no logic. Only
' the naming ties a handler name to its message: some messages fit several numbered handlers, and
' some names have no partner.
Namespace Constants
Public Class SendingEmailFunction
    ''' <summary>
    ''' Ends with " =&gt; " so an appended name reads as a labelled pair. For example, appending
    ''' SEF_SAVE_EMAIL gives "DB API Calling Method =&gt; saveEmail Function".
    ''' </summary>
    Public Const SEF_DBAPI_CALLING_METHOD As String = "DB API Calling Method => "
    Public Const SEF_FORM_LOAD_EVENT As String = "Form load"
    Public Const SEF_FORM_LOAD_MSG As String = "Error occurred during form loading"
    Public Const SEF_BTN_SAVE_CLICK As String = "BtnSave_Click"
    Public Const SEF_BTN_SAVE_CLICK_MSG As String = "Error occurred during saving"
    Public Const SEF_BTN_DONE_CLICK As String = "BtnDone_Click"
    Public Const SEF_BTN_DONE_CLICK_MSG As String = "Error occured during done"
    Public Const SEF_BTN_EDIT_CLICK As String = "BtnEdit_Click"
    Public Const SEF_BTN_EDIT_CLICK_MSG As String = "Error occured during editing"
    Public Const SEF_BTN_CLOSE_CLICK As String = "BtnClose_Click"
    Public Const SEF_BTN_CLOSE_CLICK_MSG As String = "Error occured during close"
    Public Const SEF_BTN_DELETE_CLICK As String = "BtnDelete_Click"
    Public Const SEF_BTN_DELETE_CLICK_MSG As String = "Error occured during delete"
    Public Const SEF_LIST_BOX_SELECTED_EVENT As String = "lstboxActions_SelectedIndexChanged"
    Public Const SEF_LIST_BOX_SELECTED_EVENT_MSG As String = "Error occured during listbox selection"
    Public Const SEF_BTN_ACTIVE_INACTIVE_CLICK As String = "BtnActiveInactive_Click"
    Public Const SEF_BTN_ACTIVE_INACTIVE_CLICK_MSG As String = "Error occured during active & inactive selection"
    ''' <summary>
    ''' Despite the "_EVENT" naming, this holds message text rather than a handler name, and it has
    ''' no "_MSG" partner.
    ''' </summary>
    Public Const SEF_GRID_SEARCH_EVENT As String = "Error occured during grid searching"
    Public Const SEF_PIC_TWITTER_CLICK As String = "picboxTwitter_Click"
    Public Const SEF_PIC_TWITTER_CLICK_MSG As String = "Twitter Link does not work"
    Public Const SEF_PICTURE_BOX_CLICK As String = "PictureBox1_Click"
    Public Const SEF_PICTURE_BOX_CLICK_MSG As String = "Error occured during picture box"
    Public Const SEF_BTN_ANIMALS_CLICK As String = "BtnAnimals_Click"
    Public Const SEF_BTN_ANIMALS_CLICK_MSG As String = "Error occured during animal loading"
    Public Const SEF_BTN_UTILITIES_CLICK As String = "BtnUtilities_Click"
    Public Const SEF_BTN_UTILITIES_CLICK_MSG As String = "Error occured during utilities"
    Public Const SEF_FRM_EVENTS_CLICK As String = "frmEvents_Click"
    Public Const SEF_FRM_EVENTS_CLICK_MSG As String = "Error occured during form event"
    Public Const SEF_BTN_PEOPLE_CLICK As String = "BtnPeople_Click"
    Public Const SEF_BTN_PEOPLE_CLICK_MSG As String = "Error occured during people loading"
    Public Const SEF_BTN_SEARCHES_CLICK As String = "BtnSearches_Click"
    Public Const SEF_BTN_SEARCHES_CLICK_MSG As String = "Error occured during searching"
    ''' <summary>
    ''' Begins in lower case with no subject, so it reads as the tail of a sentence; text placed in
    ''' front completes it. For example, "3 " followed by this value gives "3 emails have been
    ''' sent".
    ''' </summary>
    Public Const SEF_SEND_MAIL_CONFIRM_MSG As String = "emails have been sent"
    Public Const SEF_SEND_MAIL_FAILURE_MSG As String = "Please try again"
    Public Const SEF_ERROR_SEND_MAIL_MSG As String = "Error occured during sending email"
    Public Const SEF_CHKBOX_CHECKED_CHANGED As String = "chkbox_CheckedChanged"
    Public Const SEF_CHECKBOX_CHECKED_MSG As String = "Error occured during checked selection"
    Public Const SEF_COMMON_MSG As String = "Some problem occured"
    ''' <summary>
    ''' Holds the same value as SEF_BTN_NAME_SELECT_1_CLICK, so the two compare equal.
    ''' </summary>
    Public Const SEF_BEN_NAME_SELECT_CLICK As String = "BtnNameSelect1_Click"
    Public Const SEF_ME_KEY_DOWN As String = "Me_KeyDown"
    Public Const SEF_ME_KEY_DOWN_MSG As String = "Error occured during key down event"
    Public Const SEF_BTN_NEXT_CLICK As String = "BtnNext_Click."
    Public Const SEF_BTN_NEXT_CLICK_MSG As String = "Error occurred during next process"
    Public Const SEF_BTN_PREVIOUS_CLICK As String = "BtnPrevious_Click"
    Public Const SEF_BTN_PREVIOUS_CLICK_MSG As String = "Error occurred during previous process"
    Public Const SEF_BTN_APPLY_TEMPLATE_CLICK As String = "BtnApplyTemplate_Click"
    Public Const SEF_BTN_APPLY_TEMPLATE_CLICK_MSG As String = "Error occurred during apply template"
    Public Const SEF_BTN_SEND_BATCH_CLICK As String = "BtnSendBatch_Click"
    Public Const SEF_BTN_SEND_BATCH_CLICK_MSG As String = "Error occurred during send batch"
    Public Const SEF_SAVE_BIRTH_MILE_STONE As String = "Error occurred during birth milestone"
    Public Const SEF_WEB_BROWSER_EMAIL_DOCUMENT_COMPLETED As String = "WebBrowserEmail_DocumentCompleted"
    Public Const SEF_WEB_BROWSER_EMAIL_DOCUMENT_COMPLETED_MSG As String = "Error occurred during web browser"
    Public Const SEF_CHK_BOX2_CHECKED_CHANGED As String = "chkbox2_CheckedChanged_1"
    ''' <summary>
    ''' By naming, this one message text serves both the chkbox2 and chkbox3 handler constants, and
    ''' its wording differs from SEF_CHECKBOX_CHECKED_MSG.
    ''' </summary>
    Public Const SEF_CHK_BOX_CHECKED_CHANGED_MSG As String = "Error occurred during check box"
    Public Const SEF_CHK_BOX3_CHECKED_CHANGED As String = "chkbox3_CheckedChanged"
    ''' <summary>
    ''' These three give one handler name per numbered button, and all three pair by naming with the
    ''' single SEF_BTN_NAME_SELECT_CLICK_MSG.
    ''' </summary>
    Public Const SEF_BTN_NAME_SELECT_1_CLICK As String = "BtnNameSelect1_Click"
    Public Const SEF_BTN_NAME_SELECT_2_CLICK As String = "BtnNameSelect2_Click"
    Public Const SEF_BTN_NAME_SELECT_3_CLICK As String = "BtnNameSelect3_Click"
    Public Const SEF_BTN_NAME_SELECT_CLICK_MSG As String = "Error occurred during name selection"
    ''' <summary>
    ''' Three numbered combo box handler names start here, each with its own constant and none with
    ''' a separate message.
    ''' </summary>
    Public Const SEF_COM_BOX_HOW_AQUIRED_SELECTED_INDEX_CHANGED As String = "cmbboxHowAcquired1_SelectedIndexChanged"
    Public Const SEF_COM_BOX_HOW_AQUIRED_SELECTED2_INDEX_CHANGED As String = "cmbboxHowAcquired2_SelectedIndexChanged"
    Public Const SEF_COM_BOX_HOW_AQUIRED_SELECTED3_INDEX_CHANGED As String = "cmbboxHowAcquired3_SelectedIndexChanged"
    Public Const SEF_COM_BOX_ANIMALS_SELECTED_INDEX_CHANGED_1 As String = "cmbboxAnimals1_SelectedIndexChanged_1"
    Public Const SEF_COM_BOX_ANIMALS2_SELECTED_INDEX_CHANGED_1 As String = "cmbboxAnimals2_SelectedIndexChanged_1"
    Public Const SEF_COM_BOX_ANIMALS3_SELECTED_INDEX_CHANGED_1 As String = "cmbboxAnimals3_SelectedIndexChanged_1"
    ''' <summary>
    ''' SEF_ONE_RECIPIENT and SEF_MORE_THAN_ONE_RECIPIENT are plain keyword strings, not display
    ''' text. Code compared against them must use the same exact text and case.
    ''' </summary>
    Public Const SEF_ONE_RECIPIENT As String = "ONE"
    Public Const SEF_MORE_THAN_ONE_RECIPIENT As String = "MORE_THAN_ONE"
    ''' <summary>
    ''' APPLYTEMPLATE, COMPOSE and DISTRIBUTE are further upper-case keyword strings of the same
    ''' kind, carrying no display wording.
    ''' </summary>
    Public Const SEF_APPLYTEMPLATE As String = "APPLYTEMPLATE"
    Public Const SEF_COMPOSE As String = "COMPOSE"
    Public Const SEF_DISTRIBUTE As String = "DISTRIBUTE"
    ''' <summary>
    ''' contentEditable is the HTML attribute that lets a user type into an element's content when
    ''' set to the text "true", held in SEF_TRUE below.
    ''' </summary>
    Public Const SEF_CONTENT_EDITABLE As String = "contentEditable"
    Public Const SEF_TRUE As String = "true"
    Public Const SEF_BTN_DELETE_EMAIL_CLICK As String = "BtnDeleteEmail_Click"
    Public Const SEF_BTN_DELETE_EMAIL_CLICK_MSG As String = "Error occured during delete email"
    Public Const SEF_BTN_COMPOSE_EMAIL_CLICK As String = "BtnComposeEmail_Click"
    Public Const SEF_BTN_COMPOSE_EMAIL_CLICK_MSG As String = "Error occured during compose emails"
    ''' <summary>
    ''' These names end in " Function" and identify helper routines rather than event handlers, so
    ''' they lack the control-and-event pattern of the names above.
    ''' </summary>
    Public Const SEF_SAVE_EMAIL As String = "saveEmail Function"
    Public Const SEF_ENABLE_DISABLE_BUTTON As String = "enableDisableButton Function"
    Public Const SEF_SET_BUTTON_AND_TEXT As String = "setButtonsAndText Function"
    Public Const SEF_GET_LOOKING_DETAILS As String = "getLookingForDetails Function"
    Public Const SEF_GET_EMAIL_TEMPLATE As String = "getEmailTemplate Function"
    Public Const SEF_FILL_PEOPLE_EMAIL_ADDRESSES As String = "fillPeopleEmailAddresses Function"
    Public Const SEF_FILL_EMAIL_ADDRESSES As String = "fillEmailAddresses Function"
    Public Const SEF_TXTBOX_LAST_NAME As String = "TxtboxLastName_TextChanged"
    Public Const SEF_TXTBOX_LAST_NAME_MSG As String = "Error occurred during searching by last name"
    ''' <summary>
    ''' Holds a validation message whose name matches no handler constant; its wording requires both
    ''' the subject and the body to be non-blank.
    ''' </summary>
    Public Const SEF_TXTBOX_SUBJECT_MSG As String = "Subject or Body field cannot be blank"
    ''' <summary>
    ''' SEF_RECIPIENTS_SUMMARY is a heading. The five labels after it each end with " - ", so an
    ''' appended value reads as, for example, "Valid Recipients - 4".
    ''' </summary>
    Public Const SEF_RECIPIENTS_SUMMARY As String = "Recipient Summary"
    Public Const SEF_SELECTED_RECIPIENTS As String = "Selected Recipients - "
    Public Const SEF_RECIPIENTS_WITHOUT_EMAIL_ADDRESSES As String = "Recipients without email addresses - "
    Public Const SEF_RECIPIENTS_NOT_ON_EMAIL_LIST As String = "Recipients not on mail list - "
    Public Const SEF_RECIPIENTS_WITH_INVALID_EMAIL_ADDRESS As String = "Recipients with invalid email addresses - "
    Public Const SEF__VALID_RECIPIENTS As String = "Valid Recipients - "
    ''' <summary>
    ''' Names a list box selection handler and has no "_MSG" partner in this class.
    ''' </summary>
    Public Const SEF_PET_FINDER_CREATE_EVNT As String = "lstboxPetfinderSubmit_SelectedIndexChanged"

End Class
End Namespace
