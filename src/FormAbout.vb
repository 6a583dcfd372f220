' Shows an about box that identifies the running copy of the program and its license terms.
' Construction only builds the designer controls; the Load handler then fills them with a product
' and version line, the registration code and e-mail address, and a long fixed terms text. These
' values are read when the form loads, not kept up to date afterwards, so what appears reflects
' registration state at the moment the box is opened. The OK button disposes the form, so after OK
' this instance cannot be shown again and the next opening needs a new FormAbout.
Imports System.Windows.Forms

''' <summary>
''' Holds no state of its own beyond the designer controls; everything it shows is pulled from
''' AppSettings and Registration when Load fires.
''' </summary>
Public Class FormAbout

    ''' <summary>
    ''' The Load handler writes straight into ProductNameLabel, RegistrationCodeLabel,
    ''' EmailAddressLabel and TermsOfUseText, so those controls must exist before the form is first
    ''' shown; building them here in the constructor guarantees that order.
    ''' </summary>
    Public Sub New()
        ' The base Form has to be constructed before InitializeComponent creates the child
        ' controls and adds them to the form, which is why the base call comes first.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Load fires once per form instance, the first time it is shown, after the constructor has
    ''' run. Since OK disposes the form, reopening the box means a new instance and a fresh Load, so
    ''' the registration values and version line are re-read each time rather than cached from an
    ''' earlier showing.
    ''' </summary>
    Private Sub FormAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This replaces the designer placeholder "SpySifter". With ProductName "SpySifter" and
        ' ApplicationVersion "1.0", the label reads "SpySifter® v1.0". The label is 360 by 16 pixels, so
        ' any text past one line at this font is cut off.
        ProductNameLabel.Text = AppSettings.ProductName & "® v" & AppSettings.ApplicationVersion
        ' Copied once at load time; if the registration code changes while the box is open, the
        ' label keeps the old value. If the call returns Nothing, the Windows Forms Text setter
        ' stores an empty string, so the label simply appears blank.
        RegistrationCodeLabel.Text = Registration.getRegistrationCode
        ' Read the same way as the code above: a single copy taken at load, with no later refresh
        ' and a blank label when nothing comes back.
        EmailAddressLabel.Text = Registration.getEmailAddress
        ' The terms are assembled as one string, laid out by line breaks. Each heading is followed
        ' by vbCrLf twice, which leaves one blank line before its paragraph, and each paragraph is
        ' followed by vbCrLf three times, which leaves two blank lines before the next heading.
        ' There are nine headed sections followed by one closing sentence with no heading, and the
        ' text ends without a trailing line break. Editing a section means keeping that break
        ' pattern, or the spacing between sections becomes uneven.
        TermsOfUseText.Text = "IMPORTANT" & vbCrLf & vbCrLf _
                & "You declare your acceptance of these ‘terms of use’ " _
                & "by accessing our website, and/or by downloading any " _
                & "and all software made available through Zenverex Technologies " _
                & "Inc and all associated sites and properties including those " _
                & "of resellers, affiliates, sponsors and all related company affiliations." _
                & vbCrLf & vbCrLf _
                & vbCrLf _
                & "GENERAL TERMS OF USE" _
                & vbCrLf & vbCrLf _
                & "Zenverex Technologies Inc (also referred to as 'we') strives " _
                & "to provide exceptional software products that solve PC problems " _
                & "and help to ensure an error free and more fulfilling internet " _
                & "and computer experience for the end-user ( also referred to " _
                & "as 'you'). By using our products and services, and by accessing " _
                & "our sites you are agreeing to the terms and conditions contained herein." _
                & vbCrLf & vbCrLf _
                & vbCrLf _
                & "SPYSIFTER TERMS OF USE" _
                & vbCrLf & vbCrLf _
                & "You understand that for the SpySifter product you are granted a " _
                & "conditional license to try the software during a trial period, " _
                & "which will be completed as of a date to be determined by Zenverex " _
                & "Technologies Inc. The termination of the trial period will be " _
                & "announced to you through the SpySifter update process. Once the trial " _
                & "period is completed you are still entitled to a free computer scan, " _
                & "giving you the ability to see if infections are identified in your " _
                & "PC. However, to activate the removal function of the SpySifter application " _
                & "after the trial period, you will need to purchase a license key for " _
                & "a price to be determined by RenneTor" _
                & " Security Software, (this price may be changed at any time at our discretion)" _
                & ". If you do not wish to register SpySifter then you may only use the " _
                & "scanning function on your computer. You acknowledge and accept that " _
                & "parasite definitions that SpySifter identifies may or may not constitute " _
                & "a serious risk to your PC and in the process of identification harmless, " _
                & "necessary and misidentified definitions and registry/file strings may " _
                & "result. We will continue to update and improve the SpySifter application " _
                & "to minimize the probability of misidentifying and incorrectly categorizing " _
                & "registry keys, files, Malware, processes, definition strings and other " _
                & "identified objects. By removing any definition that is identified you " _
                & "must do your own due diligence to see if the said item should or should " _
                & "not be removed from your computer. This is the sole responsibility of " _
                & "the user alone and you EXPRESSLY agree that RenneTor Security Software " _
                & "COMPLETELY DISCLAIMS any responsibility or liability related to any action " _
                & "or non-action that the user undertakes is held harmless in all respects. " _
                & "SpySifter helps the user identify suspicious objects and empowers the user " _
                & "to quickly and easily remove these objects at the users sole discretion. " _
                & "RENNETOR SECURITY SOFTWARE INC. DOES NOT MAKE ANY CLAIM THAT SPYSIFTER " _
                & "WILL IDENTIFY ANY SPECIFIC MALWARE, SPYWARE, HIJACKER, TROJAN, VIRUS, " _
                & "WORM OR ANY OTHER ASSOCIATED PARASITE. WE ALSO DO NOT MAKE ANY GUARANTEE " _
                & "THAT ANY OR ALL PARASITES WILL BE IDENTIFIED AND OR REMOVED WITH THE " _
                & "TRIAL VERSION OR THE REGISTERED VERSION. Parasite definitions are constantly " _
                & "changing as suspect programmers seek to make their malicious identities " _
                & "unidentifiable. We provide regular updates to our definitions and make " _
                & "all reasonable efforts to keep up with such definition changes and parasite " _
                & "identifications. We make all possible efforts to continually provide SpySifter " _
                & "users with the latest and most up-to-date protection from harmful PC applications. " _
                & "By downloading the SpySifter software and/or by accessing our or any associated " _
                & "website, the online definition update function and or the SpySifter GUI " _
                & "(graphical user interface) , YOU ARE DECLARING YOUR COMPLETE ACCEPTANCE " _
                & "OF THESE SPYSIFTER TERMS OF USE AND ALL TERMS OF USE DESCRIBED ON ALL ASSOCIATED " _
                & "SOFTWARES, WEBSITES AND PROPERTIES OF " _
                & "RENNETOR SECURITY SOFTWARE." _
                & vbCrLf & vbCrLf _
                & vbCrLf _
                & "COPYRIGHT AND TRADEMARKS" _
                & vbCrLf & vbCrLf _
                & "Copyright 2005 Zenverex Technologies Inc. All rights reserved. " _
                & "Rennetor Security Software" _
                & " and SpySifer name and associated logo are trademarks of Zenverex " _
                & "Technologies Inc. and are protected by Canadian and international " _
                & "copyright and trademark laws. Any use of any of the trademarks appearing " _
                & "throughout our web properties without the express written permission " _
                & "of Zenverex Technologies Inc. is strictly prohibited. Zenverex Technologies " _
                & "Inc. holds numerous trademarks including ' Rennetor Security Software" _
                & "' corporate name, 'SpySifter', 'OutSmart Spyware’, and may " _
                & "have several other pending or approved trademarks outstanding at any " _
                & "point in time. " _
                & vbCrLf & vbCrLf _
                & vbCrLf _
                & "LIABILITY(DISCLAIMER)" _
                & vbCrLf & vbCrLf _
                & "As per the nature of software and due to unforeseen misconfigurations, " _
                & "PCs errors may occur. Every precaution is taken by Zenverex Technologies " _
                & "Inc and partners to prevent errors and periods of interruption. We do " _
                & "our best to maintain our information, services and products, however " _
                & "we assume Absolutely NO responsibility for defects, errors, lost profits " _
                & "or other consequential damages of any kind and in any form. We provide " _
                & "absolutely NO Warranties for the information, services and products " _
                & "offered unless otherwise explicitly stated by the official web properties " _
                & "under our sole direction. We are not responsible for the guidance or " _
                & "misguidance of Affiliates, Resellers or any associated partner, individual " _
                & "or corporation. Representations by such 3rd parties are their views alone. " _
                & "There are no warranties expressed nor implied offered with regards to " _
                & "performance or expected effectiveness of any product, service or information " _
                & "that we provide at this time. We can not ensure malicious files on your " _
                & "PC or any other will be rendered obsolete nor removed. We do our best " _
                & "to minimize risk to users however when executing software or interpreting " _
                & "our content, help files, industry news or other, the risks are entirely " _
                & "borne by the end user. We hereby disclaim any intention to infringe " _
                & "upon the proprietary rights of any other person, business or entity; " _
                & "we disclaim any warranty of product fitness for any particular purpose " _
                & "and disclaim such intention to the fullest extent of the law. Zenverex " _
                & "Technologies Inc. will in NO EVENT be held liable for any damages and/or " _
                & "defects whatsoever, including direct, indirect, consequential, incidental, " _
                & "extraneous, exemplary or special/circumstantial arising from the use " _
                & "of our products or partner/reseller/affiliate products represented in " _
                & "conjunction with our own, and even if the probability of such damages " _
                & "or liabilities are announced to us. If for any reason or at any time " _
                & "you are dissatisfied with any of our products or services, your exclusive " _
                & "recourse/remedy shall be to cease use of all products and websites " _
                & "operated by us and to uninstall our software. " _
                & vbCrLf & vbCrLf _
                & vbCrLf _
                & "INDEMNIFICATION" _
                & vbCrLf & vbCrLf _
                & "By accessing this site/software you agree to indemnify Zenverex Technologies " _
                & "Inc. and hold our other web properties harmless and without liability. " _
                & "You agree to hold our directors, officers, corporate officials, owners, " _
                & "agents and employees harmless and without liability from any demand, " _
                & "claim or occurrence arising through the use of our software and websites. " _
                & "You agree to hold us harmless and without liability in any such event, " _
                & "at any time and arising from any claimed connection to us. Any pursued " _
                & "event by you will result in your payment of Zenverex Technologies Inc. " _
                & "reasonable attorneys fees. " _
                & vbCrLf & vbCrLf _
                & vbCrLf _
                & "PRODUCT(LICENSE)" _
                & vbCrLf & vbCrLf _
                & "By using and/or purchasing a product from us you agree not to share " _
                & "such privileges with any 3rd party, including but not limited to login " _
                & "information, and to follow all restrictions set forth by us. You may " _
                & "not use any of our products or services to engage in any illegal activity " _
                & "including but not limited to unsolicited bulk email (SPAM), unauthorized " _
                & "distribution of copy written material, trademark protected product names " _
                & "and software misuse. We reserve the right to terminate any account for " _
                & "violating our policies or for any reason whatsoever at any time. If you " _
                & "believe someone has accessed our software or services by way of your " _
                & "private password or other identifying means, without your permission, " _
                & "it is your responsibility to contact us immediately. " _
                & vbCrLf & vbCrLf _
                & vbCrLf _
                & "SERVICE AND PRODUCT UPDATE EMAILS" _
                & vbCrLf & vbCrLf _
                & " Zenverex Technologies Inc. will give users the option of receiving " _
                & "useful product information (such as updates, pest alerts and associated " _
                & "product offerings), via opt-in permission based email. We fully ensure " _
                & "your privacy and value your trust. We will never give your information " _
                & "to a 3rd party unless required so by law. You may opt out of receiving " _
                & "emails from us at any time by clicking the unsubscribe link in the email " _
                & "or by visiting our website at www.rennetorsoft.example " _
                & vbCrLf & vbCrLf _
                & vbCrLf _
                & "OTHER" _
                & vbCrLf & vbCrLf _
                & "Any violation of these terms by you or anyone using your computer " _
                & "including infringement of trademarks, intellectual properties or other " _
                & "such infringement of rights including any reverse engineering of any " _
                & "of our software, websites or any associated product or source code may " _
                & "result in our pursuit of the maximum legal remedies for such damages " _
                & "available. You agree to pursue any legal pursuit with respect to our " _
                & "terms of use or arising for any reason involving Zenverex Technologies " _
                & "Inc. and directors, owners and associated entities in the court jurisdiction " _
                & "of Toronto, ON Canada. In the event that any of these terms or conditions " _
                & "are deemed invalid by a court, all other terms and conditions shall " _
                & "remain in full force and effect. Regardless of any statute, law or rule " _
                & "to the contrary, you agree that any claim or cause of action resulting " _
                & "directly or indirectly from the use of Zenverex Technologies Inc. products, " _
                & "information and/or services or the use of any such entity within our " _
                & "control, must be filed within at most 365 days after the alleged claim/action " _
                & "arose. " _
                & vbCrLf & vbCrLf _
                & vbCrLf _
                & "If you have any questions regarding these terms of use, please contact " _
                & "us at info@rennetorsoft.example."
    End Sub

    ''' <summary>
    ''' OK is the only way this code shows to close the box. It disposes the form instead of hiding
    ''' it, so the window and its controls are released.
    ''' </summary>
    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        ' Dispose closes the window and releases the form together with all the designer controls
        ' it owns. Any caller that still holds this instance must not show it again; showing a
        ' disposed form throws ObjectDisposedException, so a new FormAbout has to be created for
        ' each opening.
        Me.Dispose()
    End Sub
End Class
