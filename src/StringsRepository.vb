''' <summary>
''' Holds all the fixed text the program uses. This includes the tag strings that mark records and
''' fields in its save files, plus the Greek captions, prompts, warnings and error messages shown to
''' the user. As a VB Module, its members are shared and can be reached from anywhere without an
''' instance. The save-file tags are Const values fixed at compile time. Most user text sits in
''' public fields that can be reassigned while the program runs. Three arrays at the end build
''' column headings from earlier fields when the module is first initialised, so their contents
''' depend on declaration order.
''' </summary>
Module StringsRepository
  'Element seperators during save process
  Public Const txtIOValCor As String = "#ValCor# "
  ''' <summary>
  ''' The record markers in this group (txtIOValCor, txtIOItem, txtIOScale) have the shape "#Name# "
  ''' with a trailing space. Field tags like this one start with a space and end with a colon, so
  ''' the two kinds differ at both ends. Because these are constants, their text is compiled into
  ''' every caller: editing one changes the tag that rebuilt code writes or searches for, and files
  ''' holding the old tag would no longer match.
  ''' </summary>
  Public Const txtIOShortName As String = " #ShortName:"
  Public Const txtIODateSubmitted As String = " #DateSubmitted:"
  ''' <summary>
  ''' Both this tag and txtIOValCorrInnerCode end in "InnerCode:". A search for the shorter tag's
  ''' "#InnerCode:" text would not hit the longer one, because the longer tag has "ValCor" directly
  ''' before "InnerCode".
  ''' </summary>
  Public Const txtIOInnerCode As String = " #InnerCode:"
  'Item Extra Text
  Public Const txtIOWayOfAppearInHTML As String = " #HTMLWayOfAppearance:"
  ''' <summary>
  ''' The choice text and choice value tags differ only in their last word, so a match must include
  ''' that word and the colon to tell them apart.
  ''' </summary>
  Public Const txtIOChoiceText As String = " #ChoiceText:"
  Public Const txtIOChoiceValue As String = " #ChoiceValue:"
  'old file format
  Public Const txtIOItem As String = "#Item# "
  ''' <summary>
  ''' Prompt and solution tags belong with txtIOItem under the old-format heading. They use the same
  ''' leading-space, trailing-colon shape as the newer field tags.
  ''' </summary>
  Public Const txtIOPrompt As String = " #Prompt:"
  Public Const txtIOSolution As String = " #Solution:"
  'Scale seperators during save process
  Public Const txtIOValCorrInnerCode As String = " #ValCorInnerCode:"
  ''' <summary>
  ''' The scale marker shares the "#...# " shape with the item and value-group markers, so only the
  ''' word between the hashes separates them. The value-group marker's "#ValCor" letters also begin
  ''' the " #ValCorInnerCode:" tag, so a search for "#ValCor" alone would hit both.
  ''' </summary>
  Public Const txtIOScale As String = "#Scale# "
  ''' <summary>
  ''' The stored tag reads "#FullName:" whatever the constant is called, and any code reading saved
  ''' files sees only that text.
  ''' </summary>
  Public Const txtIOLongName As String = " #FullName:"
  Public Const txtIODescription As String = " #Description:"
  Public Const txtIOItemNo As String = " #ItemNo:"

  'main window static text
  Public txtImportExport As String = "Εισαγωγή/Εξαγωγή"
  ''' <summary>
  ''' Unlike the tags above, these captions are ordinary public fields, not constants. They start
  ''' with the values shown, but any code may overwrite them at run time, and every later reader
  ''' then sees the new text.
  ''' </summary>
  Public txtOpen As String = "Άνοιγμα"
  Public txtGoVisitDataBase As String = "Μετάβαση στη βάση"
  Public txtSaveToDisc As String = "Αποθήκευση σε αρχείο"
  Public txtSaveToDiscAs As String = "Αποθήκευση ως..."
  Public txtSubmitToDataBase As String = "Υποβολή ενότητας στη βάση"
  Public txtOptions As String = "Επιλογές"
  Public txtExit As String = "Έξοδος"
  ''' <summary>
  ''' Holds the same text as txtValueCorrespondences two lines below. They are separate fields, so
  ''' reassigning one leaves the other unchanged.
  ''' </summary>
  Public txtValueCorrespondenceBasis As String = "Ομάδες επιλογών"
  Public txtAppModules As String = "Στοιχεία εφαρμογής"
  Public txtValueCorrespondences As String = "Ομάδες επιλογών"
  Public txtItems As String = "Ερωτήσεις/Ασκήσεις"
  Public txtScales As String = "Ενότητες"
  Public txtScale As String = "Ενότητα"
  Public txtCreateNew As String = "Δημιουργία νέας"
  Public txtDeleteOrModify As String = "Διαγραφή / Μεταβολή"
  Public txtNewItem As String = "Νέα ερώτηση"
  Public txtNewScale As String = "Νέα ενότητα με λίστα επιλογής"
  Public txtHelp As String = "Βοήθεια"
  Public txtTopics As String = "Θέματα"
  Public txtAbout As String = "Σχετικά"
  Public txtStart As String = "Αρχή"
  Public txtNewModule As String = "Νέο"
  Public txtShowAllModules As String = "Διαχείριση"
  Public txtExportModule As String = "Εξαγωγή"
  Public txtDefaultLabel As String = "Θεματογράφος. Ο βοηθός του καθηγητή."

  ''' <summary>
  ''' Has no As clause, so this module-level field is typed Object, because type inference covers
  ''' only local variables. Under Option Strict On the declaration would not compile.
  ''' </summary>
  Public txtAboutThematografos = "Ο Θεματογράφος είναι εφαρμογή διαχείρισης, οργάνωσης και εύκολου διαμοιρασμού ερώτησεων και ενοτήτων από αυτές. Οι ενότητες που εισάγονται στην εφαρμογή μπορούν να εξαχθούν σε έγγραφο κειμένου αξιοποιώντας τις δυνατότητες του LibreOffice, το οποίο είναι ελεύθερη και ανοικτού κώδικα σουίτα εφαρμογών γραφείου. Για τη λήψη του LibreOffice αρκεί μία επίσκεψη στην http://el.libreoffice.org/. Οι ενότητες μπορούν να περιέχουν και μαθηματικούς τύπους γραμμένους στην ιδιαίτερη συμβολική γλώσσα του LibreOffice, παρόμοια με αυτή του MS Math Type. Επιπλέον, παρέχει δυνατότητα εξαγωγής της ενότητας σε ιστοσελίδα, μαζί με αντίστοιχο συνοδευτικό αρχείο php ώστε να μπορεί ο χρήστης να το μεταφέρει στην ιστοσελίδα του και να παραπέμπει εκεί τους ενδιαφερόμενους για συμμετοχή! Ο Θεματογράφος είναι ελεύθερο λογισμικό, δεν υπάρχει καμία δέσμευση του τελικού χρήστη, αλλά και καμία ευθύνη του δημιουργού για τυχόν προβλήματα που θα εμφανιστούν κατά τη χρήση του."
  ''' <summary>
  ''' Also lacks an As clause, so it is an Object field that holds a String.
  ''' </summary>
  Public txtInfo = "Σχετικά με τον Θεματογράφο..."
  Public txtFileIsEmpty As String = "Το αρχείο είναι κενό είτε έχει καταστραφεί!"
  Public txtWarning As String = "Προσοχή!"

  'Open / Save / Save as dialogs static text 
  Public txtOpenLocally As String = "Άνοιγμα δεδομένων από το δίσκο"
  Public txtSaveDialogLocally As String = "Αποθήκευση δεδομένων στο δίσκο"
  Public txtSaveAsDialogLocally As String = "Αποθήκευση στο δίσκο ως ..."
  ''' <summary>
  ''' The description and the wildcard pattern are split by a vertical bar, the layout that
  ''' FileDialog.Filter accepts. This field also has no As clause and is typed Object.
  ''' </summary>
  Public txtDefaultFileTypes = "Αρχεία Θεματογράφου (*.sca)| *.sca"

  ''' <summary>
  ''' The spaces on both sides let it sit between two other strings without extra padding.
  ''' </summary>
  Public txtBy As String = " by "

  'error messages statis text
  Public txtCriticalError As String = "Δυστυχώς, ένα άγνωστο σφάλμα προέκυψε. Το αρχείο δεν μπορεί να διαβαστεί σε αυτή τη γραμμή!"
  ''' <summary>
  ''' A short title-style message, unlike the longer explanatory error texts around it.
  ''' </summary>
  Public txtAnErrorOccured As String = "Σφάλμα!"
  Public txtRunTimeError As String = "Σφάλμα εκτελέσης εντολής!"
  ''' <summary>
  ''' Another Object-typed field, because the As clause is missing.
  ''' </summary>
  Public txtErrorWhileLookingForItemInnerCodeInScaleItemLists = "Σφάλμα κατά την διαδικασία ενημέρωσης των υπολοίπων στοιχείων της εφαρμογής για τη διαγραφή της ερώτησης ... Ενδέχεται να υπάρχει πλέον σφάλμα αξιοπιστίας των δεδομένων. Συνιστάται η επιστροφή στο προηγούμενη περιβάλλον και η αποθήκευση των στοιχείων!"
  Public txtChooceWorkingDirectory As String = "Επιλέξτε το φάκελο εργασίας."

  Public txtCannotReadRegistryPleaseCheckRights As String = "Δυστυχώς δεν είναι δυνατή η εγγραφή των στοιχείων στο Registry... Ελέγξτε αν έχετε τα απαραίτητα δικαιώματα πρόσβασης!"
  ''' <summary>
  ''' Starts with a space and is wrapped in parentheses, so it reads as a suffix placed directly
  ''' after a name.
  ''' </summary>
  Public txtHasChanged As String = " (έχει μεταβληθεί!)"
  Public txtNoExist As String = "Δεν υπάρχει!"
  ''' <summary>
  ''' Stands for a difficulty value that has not been chosen.
  ''' </summary>
  Public txtNoChoiceForDifficulty As String = "Δεν επιλέχθηκε"

  'read module data statis text
  Public txtProblemReportOfReadFileRoutine As String = "Αναφορά προβλημάτων που συναντήθηκαν κατά τη διαδικασία ανάγνωσης : "
  Public txtNotSureThatModulesAreValid As String = "Ενδέχεται να μην είναι αξιόπιστα τα στοιχεία..."
  Public txtErrorWhileReadingData As String = "Σφάλμα κατά τη διαδικασία ανάγνωσης δεδομένων"
  Public txtReadingDataFinishedOK As String = "Η ανάγνωση των δεδομένων πραγματοποιήθηκε επιτυχώς!"

  'data rdview static text
  Public txtFontOfColumns As String = "Arial"

  'save data static text
  Public txtErrorWhileSavingValueCorrespondence As String = "Σφάλμα κατά τη διαδικασία αποθήκευσης της πολλαπλής επιλογής με κωδικό "
  ''' <summary>
  ''' Ends with a trailing space so an appended code is set apart from the message.
  ''' txtErrorWhileSavingValueCorrespondence above and txtErrorWhileSavingScale below end the same
  ''' way.
  ''' </summary>
  Public txtErrorWhileSavingItem As String = "Σφάλμα κατά τη διαδικασία αποθήκευσης της ερώτησης/άσκησης με κωδικό "
  Public txtErrorWhileSavingScale As String = "Σφάλμα κατά τη διαδικασία αποθήκευσης της ενότητας με κωδικό "
  Public txtCriticalErrorWhileSavingData As String = "Κρίσιμο σφάλμα κατά την διαδικασία αποθήκευσης των δεδομένων ... Βεβαιωθείτε πως έχετε επαρκή δικαιώματα στο φάκελλο αυτόν και ξαναδοκιμάστε!"
  Public txtErrorWhileSaving As String = "Σφάλμα κατά την διαδικασία αποθήκευσης των δεδομένων"

  'close up application static text
  Public txtThereAreModulesThatHasNotBeenSavedProceedToExit As String = "Υπάρχουν μη αποθηκευμένα στοιχεία! Να προχωρήσω στο κλείσιμο της εφαρμογής;"
  Public txtCloseApp As String = "Να κλείσει η εφαρμογή;"
  Public txtConfirmChoice As String = "Επιβεβαίωση ενέργειας"

  'Help guide statis text
  Public txtHelpIsNotYetImplemented As String = "Ακόμα δεν έχει υλοποιηθεί η βοήθεια!. Ανατρέξτε στην ιστοσελίδα http://www.teachersite.example/help/help.html"
  Public txtThematografosHelp As String = "Βοήθεια για το Θεματογράφο"

  'Main Label text
  Public txtPutDoubleDollars As String = "Τοποθετήστε $$!"
  ''' <summary>
  ''' Paired with txtPutDoubleDollars. This one asks for the $$ markers in pairs, the same condition
  ''' that txtPossibleForgetCloseDollars describes as an odd count.
  ''' </summary>
  Public txtPutDoubleDollarsInPairs As String = "Τοποθετήστε $$ σε ζεύγη!"
  Public txtWelcomeToThematografos As String = "Καλωσήρθατε στο Θεματογράφο! Στο σημείο αυτό θα εμφανίζονται διάφορα χρήσιμα μηνύματα! Με διπλό κλικ εμφανίζονται όλα όσα έχουν προηγηθεί."
  Public txtFile As String = "Αρχείο"
  ''' <summary>
  ''' A general prompt to fill every required field, with txtEmptyFields below as its short title.
  ''' </summary>
  Public txtPleaseFillTheBlankFields As String = "Συμπληρώστε όλα τα απαραίτητα στοιχεία!"
  Public txtEmptyFields As String = "Κενά πεδία!"

  Public txtCanNotSaveToRegistry As String = "Αδυναμία αποθήκευσης στοιχείων στο Registry..."

  'Open dialog static text
  Public txtThematografosTheSecondHandOfATeacher As String = "Θεματογράφος ή ο βοηθός του καθηγητή!"
  Public txtPelbebexLorvidexMathematician As String = "Γιάννης Παπαδόπουλος, Μαθηματικός."
  Public txtForCommentsDoNotHesitateToContactMe As String = "Για σχόλια, παρατηρήσεις, προτάσεις για επέκταση και βελτίωση αλλά και αναφορά σφαλμάτων μη διστάσετε να γράψετε στο feedback@teachersite.example. Για τη λήψη του Θεματογράφου αλλά και την υποβολή και την λήψη ενοτήτων με ερωτήσεις αρκεί μία επίσκεψη στην : http://www.teachersite.example/."
  Public txtMonthAndBuildOfThematografos As String = "Αύγουστος 2011, πρώτη λειτουργική έκδοση."
  Public txtThematografosIsFreeSoftware As String = "Ο Θεματογράφος είναι ελεύθερο λογισμικό για προσωπική και επαγγελματική χρήση."

  'Value Correspondence form static text
  Public txtModifyValueCorrespondence As String = "Μεταβολή ομάδας επιλογών"
  Public txtSubmitValueCorrespondence As String = "Υποβολή ομάδας επιλογών"
  ''' <summary>
  ''' Ten numbered labels run from the first to the tenth choice. Each ends with " : " so the choice
  ''' text can follow on the same line.
  ''' </summary>
  Public txt1stChoice As String = "1η Επιλογή : "
  Public txt2ndChoice As String = "2η Επιλογή : "
  Public txt3rdChoice As String = "3η Επιλογή : "
  Public txt4thChoice As String = "4η Επιλογή : "
  Public txt5thChoice As String = "5η Επιλογή : "
  Public txt6thChoice As String = "6η Επιλογή : "
  Public txt7thChoice As String = "7η Επιλογή : "
  Public txt8thChoice As String = "8η Επιλογή : "
  Public txt9thChoice As String = "9η Επιλογή : "
  Public txt10thChoice As String = "10η Επιλογή : "
  ''' <summary>
  ''' Asks for at least two choices with two matching numeric values. The check that raises it is
  ''' not in this module, so changing the wording does not change that rule.
  ''' </summary>
  Public txtEmptyOptionText As String = "Υπάρχουν μη συμπληρωμένες επιλογές! Παρακαλώ συμπληρώστε τουλάχιστο δύο επιλογές και δύο αντίστοιχες αριθμητικές τιμές!"
  Public txtEmptyValueText As String = "Υπάρχουν κενές τιμές! Παρακαλώ συμπληρώστε και ξαναπροσπαθήστε!"
  Public txtNonNumericValuesText As String = "Οι τιμές πρέπει να είναι αριθμοί! Παρακαλώ διορθώστε και ξαναπροσπαθήστε!"
  Public txtNoSubmitterDataForValueCorrespondence As String = "Παρακαλώ, πρώτα εισάγετε τα προσωπικά σας στοιχεία και μετά εισάγετε τις Πολλαπλές Επιλογές!"

  Public txtModifyValueCorrespondeceLabel As String = "Θεματογράφος : Μεταβολή ομάδας επιλογών"
  Public txtAddValueCorrespondenceLabel As String = "Θεματογράφος : Προσθήκη ομάδας επιλογών"
  ''' <summary>
  ''' Ends with a trailing space so an appended value follows cleanly. txtItemExist and
  ''' txtScaleExist end the same way.
  ''' </summary>
  Public txtValueCorrespondenceExist As String = "Η ομάδα επιλογών που καταχωρείσατε έχει ήδη καταχωρηθεί!. Έχει καταχωρηθεί στις "

  'Item Form static text
  Public txtIsAQuestionWithAnOpenAnswer As String = "Ερώτηση ανάπτυξης"
  Public txtMultipleChoice As String = "Πολλαπλή επιλογή"
  ''' <summary>
  ''' Holds English text, unlike the Greek captions around it.
  ''' </summary>
  Public txtSeemsToBeAProblemHere As String = "Seems to be a problem here!"
  Public txtPleaseChooceAValueCorrespondence As String = "Επέλεξε την ομάδα επιλογών!"
  Public txtNoAvailableValueCorrespondencesPleaseFirstInsertOne As String = "Δεν είναι δυνατή η δημιουργία ερώτησης πολλαπλών επιλογών, καθώς δεν υπάρχουν καταχωρημένες ομάδες επιλογών! Καταχωρήστε τουλάχιστον μία και επαναλάβετε."
  ''' <summary>
  ''' A general refusal message, not tied to any particular form control.
  ''' </summary>
  Public txtThisChoiceIsNotPossible As String = "Δεν είναι δυνατή η επιλογή αυτή."

  'Item forn's printing options static text
  Public txtNextToTheItemPrompt As String = "Δίπλα από την εκφώνηση"
  Public txtOneLineAfterAllTogether As String = "Κάτω από την εκφώνηση, σε μία σειρά"
  Public txtOneLineForEveryOption As String = "Κάθε μία επιλογή σε ξεχωριστή σειρά"
  ''' <summary>
  ''' Four option labels. Each holds a single capital letter and no separator, so any punctuation
  ''' after a label must come from elsewhere.
  ''' </summary>
  Public txtA As String = "A"
  Public txtB As String = "Β"
  Public txtC As String = "Γ"
  Public txtD As String = "Δ"

  'Item form static text
  Public txtModifyItem As String = "Μεταβολή ερώτησης"
  Public txtSubmitItem As String = "Υποβολή ερώτησης"
  ''' <summary>
  ''' Covers the case where neither a value group nor free-answer mode has been picked.
  ''' </summary>
  Public txtPleaseSelectAValCorrOrDefineItemAsFreeAnswer As String = "Παρακαλώ επιλέξτε μία από τις διαθέσιμες ομάδες επιλογών ή ορίστε την ερώτηση ως ελεύθερης συμπλήρωσης!"
  ''' <summary>
  ''' Same text as txtItemPromptdd further down. The fields are independent, so changing one leaves
  ''' the other as it is.
  ''' </summary>
  Public txtUserPromptdd As String = "Εκφώνηση : "
  ''' <summary>
  ''' Paired with txtTypeMultipleChoice below. Both start with the same "Τύπος : " prefix followed
  ''' by the kind of item.
  ''' </summary>
  Public txtTypeOpenAnswer As String = "Τύπος : Άσκηση ανοικτής συμπλήρωσης"
  Public txtTypeMultipleChoice As String = "Τύπος : Ερώτηση με ομάδα επιλογών"
  ''' <summary>
  ''' Both this and txtThisItemIsUsedAt start with a space so they can follow other text. The second
  ''' ends with ": " so a list of scales can be appended.
  ''' </summary>
  Public txtThisItemIsNotUsedInAnyScale As String = " Η παραπάνω ερώτηση/άσκηση δεν χρησιμοποιείται σε κάποια ενότητα."
  Public txtThisItemIsUsedAt As String = " Χρησιμοποιείται στις ενότητες : "
  ''' <summary>
  ''' The doubled quote at the end is VB's escape for one literal quotation mark. txtSubmitedIn
  ''' opens with the same mark, so text placed between these two strings appears in quotes.
  ''' </summary>
  Public txtPleaseConfirmDeletionOfTheItemWithPromptdd As String = "Είστε σίγουρος/η πως θέλετε τη διαγραφή της ερώτηση/άσκηση με εκφώνηση """
  Public txtSubmitedIn As String = """ η οποία υποβλήθηκε στις "
  ''' <summary>
  ''' Has spaces on both sides of a semicolon, the character Greek uses as its question mark.
  ''' </summary>
  Public txtQuestionmark As String = " ; "
  Public txtHintOrSolutiondd As String = "Υπόδειξη/λύση : "

  Public txtModifyItemLabel As String = "Θεματογράφος : Μεταβολή ερώτησης/άσκησης"
  Public txtAddItemLabel As String = "Θεματογράφος : Νέα ερώτηση/άσκηση"
  ''' <summary>
  ''' Ends with a trailing space, ready for an appended value.
  ''' </summary>
  Public txtItemExist As String = "Η ερώτηση αυτή ήδη υπάρχει!. Υποβλήθηκε στις "
  Public txtEmptyUserPrompt As String = "Παρακαλώ συμπληρώστε την εκφώνηση της άσκησης και επαναλάβετε την υποβολή!"
  Public txtbtnModifyItem As String = "Μεταβολή ερώτησης/άσκησης"

  Public txtYes As String = "Ναι"
  Public txtNo As String = "Όχι"

  'Item form warnings static text
  Public txtPossibleAvlepsiaPrin As String = "Προσοχή : Έχουν τοποθετηθεί τα μαθηματικά σύμβολα : "
  ''' <summary>
  ''' Continues the sentence begun by txtPossibleAvlepsiaPrin, which ends with ": ". This text
  ''' starts in the middle of that sentence, so a list of symbols placed between the two completes
  ''' it.
  ''' </summary>
  Public txtPossibleAvlepsiaMeta As String = "αλλά δεν ανιχνεύθηκε το $$. Υπενθυμίζεται πως κάθε μαθηματικός τύπος πρέπει να περιέχεται μεσα σε $$. Αν πράγματι είναι έτσι τότε προχωρήστε σε μεταβολή της εκφώνησης (με διπλό κλικ) και τοποθετήστε $$ τόσο πριν όσο και μετά τον μαθηματικό τύπο/σύμβολο."
  ''' <summary>
  ''' Covers the opposite case: $$ markers are present but no predefined formula was found between
  ''' them.
  ''' </summary>
  Public txtPossibleDeleteLetters As String = "Προσοχή : Έχουν τοποθετηθεί διπλά δολάρια ($$), αλλά δεν ανιχνεύθηκε κάποιος μαθηματικός τύπος από τους προκαθορισμένους του Θεματογράφου. Μήπως κατά λάθος σβήσατε κάποα γράμματα; Αν πράγματι είναι έτσι τότε προχωρήστε σε μεταβολή της εκφώνησης και διόρθωση."
  ''' <summary>
  ''' Covers an odd number of $$ markers, meaning a formula was opened but not closed.
  ''' </summary>
  Public txtPossibleForgetCloseDollars As String = "Προσοχή : Έχουν τοποθετηθεί διπλά δολάρια ($$) σε μονό αριθμό. Μήπως ξεχάσατε να τοποθετήσετε διπλά δολάρια τόσο πριν αλλά και μετά από κάθε μαθηματικό τύπο; Αν πράγματι είναι έτσι τότε προχωρήστε σε μεταβολή της εκφώνησης και διόρθωση."

  'Item form sorting static text
  Public txtHintOrSolution As String = "Υπόδειξη / Λύση"
  Public txtClickOnTheDesiredValueCorrespondence As String = "Επέλεξε την ομάδα επιλογών."
  Public txtItemPromptdd As String = "Εκφώνηση : "
  ''' <summary>
  ''' Asks the user to create or import at least one item before a scale can be built.
  ''' </summary>
  Public txtNoAvailableItemsFirstCreate As String = "Δεν υπάρχουν διαθέσιμες ερωτήσεις/ασκήσεις! Παρακαλώ, πρώτα δημιουργήστε ή εισάγετε από αρχείο τουλάχιστον μία ερώτηση και ξαναδοκιμάστε!"

  'Scales form static text
  Public txtModifyScale As String = "Μεταβολή ενότητας"
  Public txtSubmitScale As String = "Υποβολή ενότητας"
  Public txtAbort As String = "Ακύρωση"
  Public txtShortName As String = "Σύντομη ονομασία"
  Public txtInsertAShortName As String = "Καταχωρείστε μία σύντομη ονομασία"
  Public txtScaleLongName As String = "Ονομασία ενότητας"
  Public txtInsertAScaleLongName As String = "Καταχωρείστε την ονομασία της ενότητας"
  Public txtChooceItemsForTheScale As String = "Επιλέξτε τις ερωτήσεις από τις οποίες αποτελείται η ενότητα"
  Public txtScaleDescription As String = "Περιγραφή ενότητας"
  Public txtInsertScaleDescription As String = "Καταχωρείστε την περιγραφή της ενότητας."
  Public txtModifyScaleLabel As String = "Θεματογράφος : Μεταβολή ενότητας"
  Public txtAddScaleLabel As String = "Θεματογράφος : Νέα ενότητα"
  ''' <summary>
  ''' Requires either the short name or the full name. The check that enforces this is not in this
  ''' module.
  ''' </summary>
  Public txtEmptyScaleName As String = "Παρακαλώ συμπληρώστε την σύντομη ή την κανονική ονομασία της ενότητας και ξαναπροσπαθήστε!"
  ''' <summary>
  ''' States the rule that a scale needs at least one item.
  ''' </summary>
  Public txtNoItemsSelected As String = "Δεν έχουν επιλεγεί ερωτήσεις/ασκήσεις!. Μία ενότητα πρέπει να έχει τουλάχιστο μία ερώτησή/άσκηση. Παρακαλώ επιλέξτε τουλάχιστον μία και ξαναπροσπαθήστε!"
  Public txtScaleExist As String = "Η ενότητα αυτή ήδη υπάρχει! Έχει καταχωρηθεί στις "
  ''' <summary>
  ''' Shown when there is no data to save.
  ''' </summary>
  Public txtThereIsNothingToSave As String = "Δεν ύπάρχει τίποτα για αποθήκευση! Παρακαλώ, πρώτα εισάγετε κάποια στοιχεία και ξαναδοκιμάστε!"
  Public txtbtnModifyScale As String = "Μεταβολή ενότητας"

  ''' <summary>
  ''' Quotes the names GetScaleFromSubmitForm and lstSelectedItemsOrScales as plain text inside the
  ''' message. Renaming those elsewhere will not update it.
  ''' </summary>
  Public txtProblemAtSubroutineGetScaleFromSubmitForm As String = "Πρόβλημα στη διαδικασία GetScaleFromSubmitForm κατά την ανάγνωση στοιχείου της λίστας lstSelectedItemsOrScales! Η ερώτηση αυτή δεν μπορεί να καταχωρηθεί στην ενότητα!"

  Public txtScaleShortNamedd As String = "Σύντομη ονομασία : "
  Public txtScaleLongnamedd As String = "Ονομασία ενότητας : "
  Public txtScaleDescriptiondd As String = "Περιγραφή ενότητας : "
  Public txtScaledd As String = "Ενότητα : "
  ''' <summary>
  ''' Ends with a literal quotation mark and a space, as does txtNameOfScale below, so a name
  ''' appended after it appears after an opening quote.
  ''' </summary>
  Public txtConfirmDeletionOfScale As String = " Είστε σίγουρος/η πως θέλετε τη διαγραφή της ενότητας "" "
  ''' <summary>
  ''' Uses the same quote-and-space ending as txtConfirmDeletionOfScale.
  ''' </summary>
  Public txtNameOfScale As String = " Ονομασία ενότητας "" "

  'Info code
  Public txtThisScaleModifiedSuccesfully As String = "Η ενότητα μεταβλήθηκε με επιτυχία!"
  Public txtTheScaleHasSubmitedSuccesfully As String = "Η ενότητα καταχωρήθηκε με επιτυχία!"
  Public txtQuestion As String = "Ερώτηση "
  Public txtExercise As String = "Άσκηση "
  ''' <summary>
  ''' This and txtDot are short separators with surrounding spaces, used to join numbered labels to
  ''' text.
  ''' </summary>
  Public txtDoubleDots As String = " : "
  Public txtDot As String = ". "
  Public txtCanNotStartWriterPleaseCheckLibreOfficeInstallation As String = "Πρόβλημα κατά την αίτηση έναρξης του Writer... Ελέξτε αν η εγκατάσταση του LibreOffice έχει πραγματοποιηθεί κανονικά, επαναλάβετε την αν χρειαστεί!"
  Public txtCanNotStartCalcPleaseCheckLibreOfficeInstallation As String = "Πρόβλημα κατά την αίτηση έναρξης του Calc... Ελέξτε αν η εγκατάσταση του LibreOffice έχει πραγματοποιηθεί κανονικά, επαναλάβετε την αν χρειαστεί!"
  Public txtWhatToSayIfLibreOfficeIsNotPresent As String = "Ο Θεματογράφος δημιουργεί το διαγώνισμα εκμεταλευόμενος τις δυνατότητες του LibreOffice η οποία είναι μία ελεύθερη και ανοικτού κώδικα σουίτα γραφείου. Η λήψη του LibreOffice αλλά και αναλυτικές οδηγίες για την εγκατάσταση του μπορούν να βρεθούν στην ιστοσελίδα http://el.libreoffice.org/"

  'human speech sentences
  Public txtProblemWithWriter As String = "Αδυναμία δημιουργίας εγγράφου Writer"
  Public txtProblemWithCalc As String = "Αδυναμία δημιουργίας εγγράφου Calc"
  Public txtCreatedByThematografosIn As String = "Δημιουργήθηκε από το λογισμικό Scale Assistant στις "

  Public txtNewSheet As String = "Νέο φύλλο"

  'Excel sheets static text
  Public txtData As String = "Δεδομένα"
  Public txtIndex As String = "Παράρτημα"

  'simple data insert msg
  Public txtDoNotCloseThisWindow As String = "Μην κλείνετε αυτό το παράθυρο! Καταχωρήστε τις αποκρίσεις στο φύλλο Calc που δημιουργήθηκε.... Όταν ολοκληρώσετε την καταχώρηση τότε πιέστε Υποβολή... "
  Public txtInsertDataToSheet As String = "Καταχώρηση αποκρίσεων σε λογιστικό φύλλο"
  Public txtDoNotCloseThisWindowBeforeItemIntroduction As String = "Μην κλείνετε αυτό το παράθυρο! Καταχωρήστε τις ερωτήσεις με τις αντίστοιχες πολλαπλές επιλογές στο φύλλο Calc που δημιουργήθηκε. Αν για κάποια ερώτηση δεν καταχωρήσετε επιλογές τότε θα θεωρηθεί ως ερώτηση ανάπτυξης. Όταν ολοκληρώσετε την καταχώρηση τότε πιέστε Υποβολή... "
  Public txtInsertItemPromptToSheet As String = "Καταχώρηση ερωτήσεων σε λογιστικό φύλλο"
  ''' <summary>
  ''' The doubled quotes around the button word become single literal quotation marks in the final
  ''' string.
  ''' </summary>
  Public txtNoValidCellsPleaseCorrect As String = "Υπάρχουν μη αποδεκτές καταχωρήσεις!. Παρακαλώ διορθώστε τις επισημασμένες καταχωρήσεις και επιλέξτε ""Υποβολή"""
  Public txtNoValidCells As String = "Υπάρχουν μη έγκυρες καταχωρήσεις!"

  Public txtTotalScore As String = "Συνολική βαθμολογία"
  Public txtFinalCalcHTMLMessage As String = "Τα στοιχεία καταχωρήθηκαν στο Θεματογράφο και αποθηκευτηκαν σε OpenDocument μορφή στη διεύθυνση : "
  Public txtFinalCalcHTMLMessageShort As String = "Τα στοιχεία καταχωρήθηκαν στο Θεματογράφο με επιτυχία. Κάντε διπλό κλικ εδώ για περισσότερες πληροφορίες!"
  Public txtFinalCalcMessage As String = "Υπολογίστηκαν οι συνολικές βαθμολογίες για κάθε ερωτώμενο. Τα στοιχεία αποθηκευτηκαν σε OpenDocument μορφή στη διεύθυνση : "
  Public txtFinalCalcMessageShort As String = "Υπολογίστηκαν οι συνολικές βαθμολογίες για κάθε ερωτώμενο. Κάντε διπλό κλικ για περισσότερες πληροφορίες!"
  Public txtYouMayLaterChange As String = "Μπορείτε να τα επεξεργαστείτε αυτόνομα απο το Calc. Επιλέξτε ΟΚ ή Άκυρο για να επιστρέψετε στο Θεματογράφο"
  Public txtCalcFinish As String = "Ολοκλήρωση επεξεργασίας!"

  Public txtCreatedByThematografos As String = "Δημιουργήθηκε από το Θεματογράφο, το βοηθό του καθηγητή!"
  ''' <summary>
  ''' ISO-8859-7 is the standard single-byte Latin/Greek character set. Output labelled with it must
  ''' actually be encoded in that set for the Greek text to display correctly.
  ''' </summary>
  Public txtCharSetForHTMLPage As String = "iso-8859-7"
  Public txtThematografos As String = "Θεματογράφος"
  Public txtAnswersEvaluationdd As String = "Αξιολόγηση αποκρίσεων στο φύλλο εργασίας της ενότητας :"
  ''' <summary>
  ''' An ordinal ending followed by " : ", so it reads correctly when placed after a number.
  ''' </summary>
  Public txtst As String = "η : "
  Public txtExersice As String = "Ερώτηση"
  Public txtSubmitPage As String = "Υποβολή απαντήσεων"

  'Thematografos Submit page
  Public txtYourTotalScoredd As String = "Η βαθμολογία σου είναι :"
  Public txtEmailToFollow As String = "Αποστολή ενημερωτικού email!"
  Public txtThematografosQuestionnaireSubmit As String = "Θεματογράφος - Υποβολή ενότητας"
  Public txtMultipleChoiceQuestionnaire As String = "Ενότητα πολλαπλών επιλογών "
  ''' <summary>
  ''' Ends with ": " so a score can follow on the same line, like txtYourTotalScoredd above.
  ''' </summary>
  Public txtTotalScoredd As String = "Συνολική βαθμολογία : "
  Public txtCanNotSendEmailTryLater As String = "Το ενημερωτικό email με τον κωδικό δεν μπόρεσε να αποσταλλεί! Δοκιμάστε ξανά αργότερα."
  Public txtEmailSendOK As String = "Έχει σταλεί ενημερωτικό email!"

  'Thematografos MATHML no support page
  Public txtWhatToSayIfMATHMLIsNotSupported_en = "This document contains mathematical equations. If you are using Internet Explorer you will need to <a href=""http://www.dessci.com/getmp"">download the MathPlayer plugin</a> to view them correctly. Alternatively you can use <a href=""http://www.getfirefox.com/"">Firefox</a> or <a href=""http://browser.netscape.com"">Netscape</a>."
  ''' <summary>
  ''' Both this and the English version above hold raw HTML anchor markup, with doubled quotes
  ''' producing the attribute quotation marks. The links only work if the text is written out
  ''' without HTML-encoding. Both fields lack an As clause and are typed Object.
  ''' </summary>
  Public txtWhatToSayIfMATHMLIsNotSupported_gr = "Αυτή η σελίδα περιέχει μαθηματικά σύμβολα. Αν χρησιμοποιείτε τον Internet Explorer τότε για την σωστή ανάγνωση της πρέπει να <a href=""http://www.dessci.com/getmp"">κάνετε λήψη και εγκατάσταση του πρόσθετου MathPlayer</a>. Εναλλακτικά μπορείτε να χρησιμοποιήσετε τον <a href=""http://www.getfirefox.com/"">Firefox</a> ή τον <a href=""http://browser.netscape.com"">Netscape</a>."

  'SubmitQuestionnaireDataUnderDevelopment Thematografos static text
  Public txtQuestionnaireIndexdd As String = "αα ενότητας : "

  ''' <summary>
  ''' This and txtShowAll differ only in letter case, so any case-insensitive comparison would treat
  ''' them as equal.
  ''' </summary>
  Public txtShowLess As String = "λ"
  Public txtShowAll As String = "Λ"

  'Scale view static text
  Public txtDescription As String = "Περιγραφή"
  ''' <summary>
  ''' Serves as a heading and is reused by the column arrays below.
  ''' </summary>
  Public txtDateSubmitted As String = "Ημερομηνία υποβολής/μεταβολής"
  Public txtInnerCode As String = "Εσωτερικός κωδικός"
  Public txtTotalItems As String = "Πλήθος ερωτήσεων/ασκήσεων"
  Public txtUserPrompt As String = "Εκφώνηση άσκησης/ερώτησης"
  Public txtItemAppearancesCount As String = "Συμμετοχές σε ενότητες"
  Public txtSolution As String = "Υπόδειξη/λύση"
  Public txtNoOfChoices As String = "Πλήθος επιλογών"
  Public txtDifficulty As String = "Δυσκολία"
  Public txtTypeOfAnswer As String = "Είδος απόκρισης"
  ''' <summary>
  ''' Holds a count label and is reused in the value-group and item column arrays.
  ''' </summary>
  Public txtChoices As String = "Πλήθος επιλογές"
  Public txtAvailableValueCorrespondences As String = "Διαθέσιμες ομάδες επιλογών"
  Public txtChoice As String = "Επιλογή"
  Public txtValue As String = "Τιμή"

  'Data view columns
  Public lstValCorColumns() As String = { _
      StringsRepository.txtInnerCode, _
      StringsRepository.txtShortName, _
      StringsRepository.txtChoices, _
      StringsRepository.txtDateSubmitted, _
      StringsRepository.txtChoice, StringsRepository.txtValue, _
      StringsRepository.txtChoice, StringsRepository.txtValue}
  ''' <summary>
  ''' Module initialisers run in declaration order, and every field named here is declared earlier,
  ''' so each element gets that field's text rather than Nothing. The six entries are copied when
  ''' the module initialises, so reassigning txtShortName later leaves the heading as it was. The
  ''' eight-entry lstValCorColumns just above follows the same rule and ends with a Choice/Value
  ''' heading pair written twice.
  ''' </summary>
  Public lstItemsColumns() As String = { _
      StringsRepository.txtInnerCode, _
      StringsRepository.txtShortName, _
      StringsRepository.txtUserPrompt, _
      StringsRepository.txtDateSubmitted, _
      StringsRepository.txtItemAppearancesCount, StringsRepository.txtChoices}
  ''' <summary>
  ''' Has five headings. The last comes from txtScalesItemsCount, which is declared after this
  ''' array; that works only because it is a Const fixed at compile time. An ordinary field declared
  ''' below would still be Nothing when this initialiser ran.
  ''' </summary>
  Public lstScalesColumns() As String = { _
      StringsRepository.txtInnerCode, _
      StringsRepository.txtShortName, _
      StringsRepository.txtDescription, _
      StringsRepository.txtDateSubmitted, _
      StringsRepository.txtScalesItemsCount}
  ''' <summary>
  ''' Kept as a Const because lstScalesColumns reads it before its declaration. As an ordinary
  ''' field, the last element of that array would be Nothing.
  ''' </summary>
  Public Const txtScalesItemsCount As String = "Πλήθος ερωτήσεων"

  'undefined usage text
  Public Const txtClickToModifyVC As String = "Με διπλό κλικ ή επιλέγοντας ""Μεταβολή"" μπορείτε να μεταβάλετε τα στοιχεία των ομάδων επιλογών"
  ''' <summary>
  ''' Both texts in this group are constants, so unlike the captions above they cannot be reassigned
  ''' at run time.
  ''' </summary>
  Public Const txtItemsThatUseVC As String = "Ερωτήσεις που χρησιμοποιούν την επιλεγμένη ομάδα επιλογών"

  'static message box text
  Public btnOKText As String = "OK"
  ''' <summary>
  ''' Button captions held as fields, so they can be changed at run time like the other user text.
  ''' </summary>
  Public btnSubmitText As String = "Υποβολή"
  Public btnAbortText As String = "Άκυρο"
  Public btnCorrectText As String = "Διόρθωση"
  Public btnIgnoreText As String = "Αγνόησε"

  'Startup window
  Public txtNewValueCorrespondence As String = "Νέα ομάδα επιλογών"
  ''' <summary>
  ''' Holds the same wording as txtNewScale up to the word that names the entry method.
  ''' </summary>
  Public txtMultipleItemInsertion As String = "Νέα ενότητα με απλή εισαγωγή"

  'insert multiple items page text
  Public txtSubmitMultipleItems As String = "Υποβολή"

  'new submitter of data information
  Public txtItemMessageSingle As String = "Αυτή η ερώτηση/άσκηση αποτελεί μέρος της ενότητας : "
  ''' <summary>
  ''' The single and plural forms of this message end with ": " so one or more scale names can
  ''' follow. txtItemIsNotRelated covers the case with none.
  ''' </summary>
  Public txtItemMessagePlural As String = "Αυτή η ερώτηση/άσκηση αποτελεί μέρος των ενοτήτων : "
  Public txtItemIsNotRelated As String = "Αυτή η ερώτηση/άσκηση δεν αποτελεί μέρος κάποιας ενότητας "
  Public txtWriteDownAnswersForTheScale As String = "Καταγραφή αποκρίσεων για την ενότητα "
  Public txtFullUserNamedd As String = "Ονοματεπώνυμο :"
  Public txtDatedd As String = "Ημερομηνία : "
  ''' <summary>
  ''' A closing line that stands on its own, with no separator for appended text.
  ''' </summary>
  Public txtBestWishes As String = "Καλή Επιτυχία!"

  'Thematografos OpenIntegration 
  Public txtAreYouSureYouWantToDeleteVCSubmittedIn As String = " Να διαγράψω την ομάδα επιλογών που υποβλήθηκε στις "

End Module
