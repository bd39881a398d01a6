' Keeps the recipe editor's shared state as module-level globals. It holds fixed-size arrays of
' step and ingredient records for the recipe being built, index and name fields for the edit in
' progress, two enums that record which operation and which edit action is under way, and a
' multilingual text table. A Module's members are shared, so any code in the project reads and
' writes one single copy, and only one recipe at a time can sit in these arrays.
' CaricaTabellaLingue fills the text table with literals and has to run before any text is read
' from it, because cells it has not written are Nothing. Option Strict On forbids implicit
' narrowing and late binding, so moving a value between, for example, the String Tempo_Valore_NULL
' and the Date field Tempo needs an explicit conversion.
Option Explicit On
Option Strict On


''' <summary>
''' Each field here is a single program-wide value. Const_OFFTemperatura equals Byte.MaxValue, which
''' is 255, stored as an Integer. VB array bounds are inclusive, so
''' Array_StepRicetta(MAX_STEP_RICETTA - 1) has 20 slots, 0 to 19. Array_StepIngredienti is sized
''' the same way, and Array_TabellaLingue(9, 100) has 10 × 101 cells. The record types are
''' Structures, so a slot nobody has written has StepATTIVO False, Temperatura 0, Tempo
''' Date.MinValue and Nothing strings. Reading a slot into a variable copies it, so any change has
''' to be written back through the array index.
''' </summary>
Module Variabili
    'costante di temperatura programmata off
    Public Const Const_OFFTemperatura As Integer = Byte.MaxValue

    'costante array lingue
    Public Array_TabellaLingue(9, 100) As String
    'lingua selezionata indice
    Public LinguaSelezionata As Integer = 0

    'costante valore per tempo step NULL
    Public Const Tempo_Valore_NULL As String = "01/01/2010 00:00:00"
    'costante numero massimo di step da memorizzare nella ricetta
    Public Const MAX_STEP_RICETTA As Integer = 20
    'costante numero massimo di ingredienti da memorizzare nella ricetta
    Public Const MAX_STEP_INGREDIENTE As Integer = 20
    'costante numero massimo di ricette da caricare in memoria
    Public Const MAX_RICETTE_MEMORIA As Integer = 999
    'costante indice step modifica
    Public IndiceGenerale_StepRicetta As Integer
    'costante indice ingrediente modifica
    Public IndiceGenerale_StepIngrediente As Integer
    'costante indice generale operazioni modifica
    Public IndiceGenerale_Operazioni As Integer
    'costante indice generale ricette modifica
    Public IndiceGenerale_Ricette As Integer
    'costante indice step modifica della ricetta
    Public IndiceModifica_StepRicetta As Integer
    'costante indice ingrediente modifica della ricetta
    Public IndiceModifica_StepIngrediente As Integer
    'costante variabile temporanea piccola
    Public NomeNuovaRicetta As String
    'costante variabile descrizione ricetta
    Public DescrizioneNuovaRicetta As String
    'costante variabile drive SD card selezionato
    Public Drive_Card_Select As String
    'costante variabile nome ricetta da modificare
    Public NomeRicettaDaModificare As String
    'variabile conferma modifica o cancellazione su SDcard
    Public Conferma_SDCard As Boolean

    'struttura STEP ricetta corrente
    Public Structure MyType_StepRicetta
        'temperatura quando attiva
        Dim Temperatura As Integer
        'durata fase di step
        Dim Tempo As Date
        'funzione pulse funzionamento
        Dim Pulse As Byte
        'funzione aspetta temperatura
        Dim WaitTemp As Boolean
        'funzione next (sempre VERO)
        Dim FunzioneNext As Boolean
        'velocita' di miscelazione
        Dim Velocita As Integer
        'utensile selezionato per questo step
        Dim Utensile As String
        'step non eliminato quindi ATTIVO
        Dim StepATTIVO As Boolean
    End Structure
    'inizializzazione dello step ricetta
    Public Array_StepRicetta(MAX_STEP_RICETTA - 1) As MyType_StepRicetta

    'struttura INGREDIENTI della ricetta
    Public Structure MyType_StepIngredienti
        'ingrediante inserito
        Dim Ingrediente As String
        'quantita' inserita
        Dim Quantita As Integer
        'tipo MISURA indice 0=PZ, 1=GR, 2=ML
        Dim TipoMisura As Byte
        'descrizione dell'ingrediente
        Dim Descrizione As String
        'indice di riferimento allo step di ricetta
        Dim StepRiferimento As Integer
    End Structure
    'inizializzazione degli ingredienti della ricetta
    Public Array_StepIngredienti(MAX_STEP_INGREDIENTE - 1) As MyType_StepIngredienti

    'enumerazione degli stati di ricetta
    Public Enum EnumEsecuzioneProgramma
        ''' <summary>
        ''' Zero is also the default value of an enum field, so StatoEsecuzioneProgramma reads
        ''' ATTESA until some code assigns another state.
        ''' </summary>
        ATTESA = 0
        ''' <summary>
        ''' The explicit values keep each member's number fixed even if members are reordered, which
        ''' matters wherever the state is compared or stored as an Integer.
        ''' </summary>
        MEMORIZZAZIONE = 1
        MODIFICA = 2
        ''' <summary>
        ''' This is the highest named value. A CType of any other Integer, such as 7, still compiles
        ''' and gives an unnamed enum value, because enum conversion does not check the range.
        ''' </summary>
        CANCELLAZIONE = 3
    End Enum
    'stato di manipolazione della ricetta
    Public StatoEsecuzioneProgramma As EnumEsecuzioneProgramma

    'enumerazione degli stati di modifica della ricetta
    Public Enum EnumModificaRicetta
        ''' <summary>
        ''' As with the other enum, zero is the field default, so OperazioneModificaRicetta starts
        ''' as ATTESA without any assignment.
        ''' </summary>
        ATTESA = 0
        ''' <summary>
        ''' The edit captions at codes 31–37 list steps in the order new, modify, delete, but this
        ''' enum uses the order new, delete, modify. So value + 30 does not select the matching
        ''' caption: ELIMINA_STEP = 2 gives code 32, which holds the modify-step text.
        ''' </summary>
        NUOVO_STEP = 1
        ELIMINA_STEP = 2
        MODIFICA_STEP = 3
        ''' <summary>
        ''' Ingredients show the same offset mismatch: ELIMINA_INGREDIENTE = 5 plus 30 lands on code
        ''' 35, the modify-ingredient caption, while the delete-ingredient caption sits at code 36.
        ''' </summary>
        NUOVO_INGREDIENTE = 4
        ELIMINA_INGREDIENTE = 5
        ''' <summary>
        ''' This is the highest member, 6. Caption code 37, which ends the edit, has no matching
        ''' member here.
        ''' </summary>
        MODIFICA_INGREDIENTE = 6
    End Enum
    'stato di manipolazione della ricetta
    Public OperazioneModificaRicetta As EnumModificaRicetta

    ''' <summary>
    ''' Fills Array_TabellaLingue by assigning literals directly. The first index is the language
    ''' row and the second is the text code. The routine reads nothing and returns nothing. Rows 0
    ''' to 8 each get the same 61 codes (1–38, 50–63, 80–88), which makes 549 writes in total. Cells
    ''' it does not touch keep their earlier value, which is Nothing at start, so a lookup made
    ''' before this runs gets Nothing. A second call rewrites identical text. For example, cell (1,
    ''' 27) holds "End" and cell (0, 27) holds "Fine".
    ''' </summary>
    Public Sub CaricaTabellaLingue()
        'primo elemento LINGUA richiesta 0=italiano 1=inglese 2=francese 
        'secondo elemento Codice da richiamare nella lingua

        'costanti per tasti
        Array_TabellaLingue(0, 1) = "Memorizza Ricetta"
        ' Codes 1–11 have the same meaning in every language row, so switching language changes
        ' only the row index. For example, code 3 gives "Elimina Ricetta" in row 0 and "Delete
        ' Recipe" in row 1.
        Array_TabellaLingue(0, 2) = "Modifica Ricetta"
        Array_TabellaLingue(0, 3) = "Elimina Ricetta"
        Array_TabellaLingue(0, 4) = "Elimina Ingrediente"
        Array_TabellaLingue(0, 5) = "Modifica Ingrediente"
        Array_TabellaLingue(0, 6) = "Memorizza STEP"
        Array_TabellaLingue(0, 7) = "Modifica STEP"
        Array_TabellaLingue(0, 8) = "Ingrediente"
        ' Codes 9–11 are bare verbs, while codes 1–7 pair a verb with its object. Each is a
        ' separate cell, so changing one caption leaves the others as they are.
        Array_TabellaLingue(0, 9) = "Memorizza"
        Array_TabellaLingue(0, 10) = "Cancella"
        Array_TabellaLingue(0, 11) = "Modifica"

        ' Codes 12–15 are field labels, not commands. Code 12 only shows text that states a
        ' 50-character cap; nothing in this module checks any length.
        Array_TabellaLingue(0, 12) = "(max 50 caratteri)"
        Array_TabellaLingue(0, 13) = "Descrizione:"
        Array_TabellaLingue(0, 14) = "Titolo Ricetta:"
        Array_TabellaLingue(0, 15) = "Funzioni:"

        'funzioni per lo step di ricetta
        Array_TabellaLingue(0, 16) = "Tempo (hh:m:ss):"
        ' Codes 16, 17, 23 and 24 name the same four quantities that MyType_StepRicetta stores as
        ' Tempo, Temperatura, Utensile and Velocita.
        Array_TabellaLingue(0, 17) = "Temperatura (°C):"
        ' Codes 18–22 are five tool-combination texts, each beginning with the blades. A further
        ' paddle text lives apart at code 38, so a loop over 18 to 22 would not reach it.
        Array_TabellaLingue(0, 18) = "LAME"
        Array_TabellaLingue(0, 19) = "LAME+MISCELATORE"
        Array_TabellaLingue(0, 20) = "LAME+CESTELLO"
        Array_TabellaLingue(0, 21) = "LAME+BICCHIERINO"
        Array_TabellaLingue(0, 22) = "LAME+MISCELATORE+BICCHIERINO"
        ' Code 23 is the label text for the choice among codes 18–22. Code 80 is the message
        ' asking the user to make that choice.
        Array_TabellaLingue(0, 23) = "Utensile:"
        Array_TabellaLingue(0, 24) = "Velocità:"

        'funzioni per gli ingredienti
        Array_TabellaLingue(0, 25) = "Quantità:"
        ' Codes 25–27 belong to the ingredient form. MyType_StepIngredienti keeps Quantita as an
        ' Integer and TipoMisura as 0=PZ, 1=GR, 2=ML, and this table holds no unit names for those
        ' three values.
        Array_TabellaLingue(0, 26) = "Ingrediente:"
        ' Code 27 is a one-word end caption, separate from code 37, which is the end caption of
        ' the edit sequence.
        Array_TabellaLingue(0, 27) = "Fine"

        ' Code 30 reads like code 3 but uses a different verb in Italian ("Cancella" instead of
        ' "Elimina"). In row 1 both read "Delete Recipe", yet they stay two independent cells.
        Array_TabellaLingue(0, 28) = "Nuovo Ingrediente"
        Array_TabellaLingue(0, 29) = "Nuovo Step"
        Array_TabellaLingue(0, 30) = "Cancella Ricetta"

        'testi serie MODIFICA
        Array_TabellaLingue(0, 31) = "NUOVO STEP"
        ' Codes 31–37 are upper-case edit captions, ordered new, modify, delete for steps, then
        ' the same for ingredients, with 37 closing the edit.
        Array_TabellaLingue(0, 32) = "MODIFICA STEP"
        Array_TabellaLingue(0, 33) = "ELIMINA STEP"
        Array_TabellaLingue(0, 34) = "NUOVO INGREDIENTE"
        Array_TabellaLingue(0, 35) = "MODIFICA INGREDIENTE"
        Array_TabellaLingue(0, 36) = "ELIMINA INGREDIENTE"
        Array_TabellaLingue(0, 37) = "FINE MODIFICA"

        ' Code 38 stands alone after the edit captions. This routine leaves codes 39–49
        ' unassigned, so reading any of them returns Nothing unless other code has written it.
        Array_TabellaLingue(0, 38) = "PALA DI MANTECAZIONE"

        'costanti per messaggi
        Array_TabellaLingue(0, 50) = "Nessuno step presente nella ricetta"
        ' Message texts start at code 50. Codes 50 and 51 are the notices for a recipe that has no
        ' steps or no ingredients.
        Array_TabellaLingue(0, 51) = "Nessuno ingrediente presente nella ricetta"
        ' Codes 52, 59 and 60 are cancel questions for storing, modifying and deleting. These are
        ' the same three activities named by the non-waiting members of EnumEsecuzioneProgramma:
        ' MEMORIZZAZIONE, MODIFICA and CANCELLAZIONE.
        Array_TabellaLingue(0, 52) = "Annullare la fase di memorizzazione della ricetta ?"

        Array_TabellaLingue(0, 53) = "Eseguire la cancellazione dello step selezionato ?"
        ' Code 53 names a step, while code 54 is a general confirmation that names no item, so its
        ' wording fits after any of the delete questions at codes 53, 55 or 57.
        Array_TabellaLingue(0, 54) = "Confermi l'operazione di cancellazione ?"

        Array_TabellaLingue(0, 55) = "Eseguire la cancellazione dell'ingrediente selezionato ?"

        ' The two vbCrLf values put an empty line between statement and question, so the text
        ' shows as three lines: the zero-quantity sentence, a blank line, and "Proseguire con la
        ' ricetta ?".
        Array_TabellaLingue(0, 56) = "La quantità dell'ingrediente è pari a 0." & vbCrLf & vbCrLf & "Proseguire con la ricetta ?"

        ' Code 57 speaks of recipes in the plural, a multiple selection. Code 58 is the matching
        ' notice for when that selection is empty.
        Array_TabellaLingue(0, 57) = "Eseguire la cancellazione delle ricette selezionate ?"
        Array_TabellaLingue(0, 58) = "Nessuna ricetta selezionata da eliminare !!"

        Array_TabellaLingue(0, 59) = "Annullare la fase di modifica delle ricette ?"
        Array_TabellaLingue(0, 60) = "Annullare la fase di cancellazione delle ricette?"

        ' Codes 61 and 62 are short headings rather than full sentences, unlike the messages
        ' around them.
        Array_TabellaLingue(0, 61) = "Errore di Processo"
        Array_TabellaLingue(0, 62) = "Attenzione"

        ' Code 63 mirrors code 56, but for a zero time instead of a zero quantity. It uses the
        ' same two vbCrLf break before its question.
        Array_TabellaLingue(0, 63) = "Il tempo impostato è 0." & vbCrLf & vbCrLf & "Proseguire con la ricetta ?"

        ' Codes 64–79 are left unassigned. Codes 80–82 are validation texts: no tool chosen,
        ' ingredient name missing, and a minimum-speed rule.
        Array_TabellaLingue(0, 80) = "Selezionare l'utensile per la ricetta"
        Array_TabellaLingue(0, 81) = "Nome ingrediente non presente"
        ' Code 82 states a rule only as text: with temperature control off, speed must be at least
        ' 1. Const_OFFTemperatura (255) is this module's value for a temperature programmed off,
        ' but nothing in this module applies the rule.
        Array_TabellaLingue(0, 82) = "Con controllo di temperatura spento, la velocità minima è 1."

        ' Code 83 reports a recipe name that already exists in the archive, and code 84 reports a
        ' missing recipe name.
        Array_TabellaLingue(0, 83) = "Nome della ricetta presente in archivio"
        Array_TabellaLingue(0, 84) = "Nome della ricetta non presente"

        ' Codes 85–88 are SD card messages. Code 86 speaks of a maximum number of recipes; the cap
        ' this module declares is MAX_RICETTE_MEMORIA = 999. Codes 89–100 stay unassigned in every
        ' row.
        Array_TabellaLingue(0, 85) = "Errore durante la lettura delle ricette su SD card"
        Array_TabellaLingue(0, 86) = "Raggiunto il numero massimo di ricette disponibili"
        Array_TabellaLingue(0, 87) = "SD card non presente nel lettore."
        Array_TabellaLingue(0, 88) = "Ricette non presenti su disco !!"

        'primo elemento LINGUA richiesta 0=italiano 1=inglese 2=francese 
        'secondo elemento Codice da richiamare nella lingua

        'costanti per tasti
        Array_TabellaLingue(1, 1) = "Store Recipe"
        ' Row 1 holds the English text in the same code order as row 0, so each line here lines up
        ' with the row 0 line carrying the same second index.
        Array_TabellaLingue(1, 2) = "Modify Recipe"
        Array_TabellaLingue(1, 3) = "Delete Recipe"
        Array_TabellaLingue(1, 4) = "Delete Ingredient"
        Array_TabellaLingue(1, 5) = "Modify Ingredient"
        Array_TabellaLingue(1, 6) = "Save STEP"
        Array_TabellaLingue(1, 7) = "Modify STEP"
        Array_TabellaLingue(1, 8) = "Ingredient"
        ' Code 9 is "Save", while code 6 says "Save STEP" and code 1 says "Store Recipe". The
        ' verbs differ between codes because each is an independent cell.
        Array_TabellaLingue(1, 9) = "Save"
        Array_TabellaLingue(1, 10) = "Delete"
        Array_TabellaLingue(1, 11) = "Modify"

        Array_TabellaLingue(1, 12) = "(max 50 characters)"
        Array_TabellaLingue(1, 13) = "Description:"
        Array_TabellaLingue(1, 14) = "Recipe Title:"
        Array_TabellaLingue(1, 15) = "Functions:"

        'funzioni per lo step di ricetta
        Array_TabellaLingue(1, 16) = "Time (hh:m:ss):"
        Array_TabellaLingue(1, 17) = "Temperature (°C):"
        Array_TabellaLingue(1, 18) = "BLADES"
        Array_TabellaLingue(1, 19) = "BLADES+MIXING PADDLES"
        ' In the English tool texts, code 21 "BLADES+CAP" sits in the same cell column as row 0's
        ' "LAME+BICCHIERINO". The shared code, not the wording, is what lines entries up across
        ' languages.
        Array_TabellaLingue(1, 20) = "BLADES+BASKET"
        Array_TabellaLingue(1, 21) = "BLADES+CAP"
        Array_TabellaLingue(1, 22) = "BLADES+MIXING PADDLES+CAP"
        Array_TabellaLingue(1, 23) = "Tool:"
        Array_TabellaLingue(1, 24) = "Speed:"

        'funzioni per gli ingredienti
        Array_TabellaLingue(1, 25) = "Quantity:"
        Array_TabellaLingue(1, 26) = "Ingredient:"
        Array_TabellaLingue(1, 27) = "End"

        Array_TabellaLingue(1, 28) = "New Ingredient"
        Array_TabellaLingue(1, 29) = "New Step"
        Array_TabellaLingue(1, 30) = "Delete Recipe"

        'testi serie MODIFICA
        Array_TabellaLingue(1, 31) = "NEW STEP"
        ' Code 32 reads "EDIT STEP" here while code 7 reads "Modify STEP". Separate cells allow
        ' different wording for what is the same action.
        Array_TabellaLingue(1, 32) = "EDIT STEP"
        Array_TabellaLingue(1, 33) = "DELETE STEP"
        Array_TabellaLingue(1, 34) = "NEW INGREDIENT"
        Array_TabellaLingue(1, 35) = "MODIFY INGREDIENT"
        Array_TabellaLingue(1, 36) = "DELETE INGREDIENT"
        Array_TabellaLingue(1, 37) = "END EDITING"

        Array_TabellaLingue(1, 38) = "CREAMING PADDLE"

        'costanti per messaggi
        Array_TabellaLingue(1, 50) = "No step in the recipe"
        Array_TabellaLingue(1, 51) = "No ingredient in the recipe"
        Array_TabellaLingue(1, 52) = "Abort the recipe storing ?"

        Array_TabellaLingue(1, 53) = "Proceed to delete selected step ?"
        ' The English wording of code 54 says "item" without naming a type, which matches its role
        ' as a general delete confirmation.
        Array_TabellaLingue(1, 54) = "Are you sure you want to delete the item ?"

        Array_TabellaLingue(1, 55) = "Proceed to delete the selected ingredient ?"

        ' This uses the same two-vbCrLf layout as row 0, so the English message also shows a blank
        ' line before its question.
        Array_TabellaLingue(1, 56) = "Quantity of the ingredient is 0." & vbCrLf & vbCrLf & "Proceed anyway ?"

        Array_TabellaLingue(1, 57) = "Proceed to delete selected recipes ?"
        Array_TabellaLingue(1, 58) = "No selected recipe to delete !!"

        Array_TabellaLingue(1, 59) = "Abort the recipe modifies ?"
        Array_TabellaLingue(1, 60) = "Abort the recipe deletion ?"

        Array_TabellaLingue(1, 61) = "Process Error"
        Array_TabellaLingue(1, 62) = "Attention"

        Array_TabellaLingue(1, 63) = "The time is 0." & vbCrLf & vbCrLf & "Proceed with the recipe ?"

        Array_TabellaLingue(1, 80) = "Select the tools for this recipe."
        Array_TabellaLingue(1, 81) = "Missing ingredient name."
        Array_TabellaLingue(1, 82) = "With no temperature control, minimum speed is 1."

        Array_TabellaLingue(1, 83) = "Recipe name already in the database."
        Array_TabellaLingue(1, 84) = "Missing recipe name"

        Array_TabellaLingue(1, 85) = "Error while reading the SD card"
        Array_TabellaLingue(1, 86) = "Maximum quantity of available recipes reached"
        Array_TabellaLingue(1, 87) = "SD card not detected in slot."
        Array_TabellaLingue(1, 88) = "Missing recipes on disk !!"

        'LINGUA FRANCESE
        'primo elemento LINGUA richiesta 0=italiano 1=inglese 2=francese 
        'secondo elemento Codice da richiamare nella lingua

        'costanti per tasti
        Array_TabellaLingue(2, 1) = "Mémorise Recette"
        ' Row 2 is French, the third language in the existing index comment. It fills exactly the
        ' same codes as rows 0 and 1.
        Array_TabellaLingue(2, 2) = "Modifie Recette"
        Array_TabellaLingue(2, 3) = "Elimine Recette"
        Array_TabellaLingue(2, 4) = "Elimine Ingrédient"
        Array_TabellaLingue(2, 5) = "Modifie Ingrédient"
        Array_TabellaLingue(2, 6) = "Mémorise STEP"
        Array_TabellaLingue(2, 7) = "Modifie STEP"
        Array_TabellaLingue(2, 8) = "Ingrédient"
        Array_TabellaLingue(2, 9) = "Mémorise"
        Array_TabellaLingue(2, 10) = "Elimine"
        Array_TabellaLingue(2, 11) = "Modifie"

        ' VB Strings are UTF-16, so an accented letter such as é is a single Char. For example,
        ' "Mémorise" at code 1 has a Length of 8.
        Array_TabellaLingue(2, 12) = "(max. 50 caractères)"
        Array_TabellaLingue(2, 13) = "Description:"
        Array_TabellaLingue(2, 14) = "Titre Recette:"
        Array_TabellaLingue(2, 15) = "Fonctionnes:"

        'funzioni per lo step di ricetta
        Array_TabellaLingue(2, 16) = "Temps (hh:m:ss):"
        Array_TabellaLingue(2, 17) = "Température (°C):"
        Array_TabellaLingue(2, 18) = "LAMES"
        Array_TabellaLingue(2, 19) = "LAMES+PAPILLON DE BRASSAGE"
        Array_TabellaLingue(2, 20) = "LAMES+PANIER"
        Array_TabellaLingue(2, 21) = "LAMES+BOUCHON"
        Array_TabellaLingue(2, 22) = "LAMES+PAPILLON DE BRASSAGE+BOUCHON"
        Array_TabellaLingue(2, 23) = "Outil:"
        Array_TabellaLingue(2, 24) = "Vitesse:"

        'funzioni per gli ingredienti
        Array_TabellaLingue(2, 25) = "Quantité:"
        Array_TabellaLingue(2, 26) = "Ingrédient:"
        Array_TabellaLingue(2, 27) = "Fin"

        Array_TabellaLingue(2, 28) = "Nouveau Ingrédient"
        Array_TabellaLingue(2, 29) = "Nouveau Step"
        Array_TabellaLingue(2, 30) = "Elimine Recette"

        'testi serie MODIFICA
        Array_TabellaLingue(2, 31) = "NOUVEAU STEP"
        Array_TabellaLingue(2, 32) = "MODIFIE STEP"
        Array_TabellaLingue(2, 33) = "ELIMINE STEP"
        Array_TabellaLingue(2, 34) = "NOUVEAU INGREDIENT"
        Array_TabellaLingue(2, 35) = "MODIFIE INGREDIENT"
        Array_TabellaLingue(2, 36) = "ELIMINE INGREDIENT"
        Array_TabellaLingue(2, 37) = "FIN MODIFICATION"

        Array_TabellaLingue(2, 38) = "PALETTE DE MELANGE"

        'costanti per messaggi
        Array_TabellaLingue(2, 50) = "Aucun step présent dans la recette"
        Array_TabellaLingue(2, 51) = "Aucun ingrédient présent dans la recette"
        Array_TabellaLingue(2, 52) = "Annuler la mémorisation de la recette?"

        Array_TabellaLingue(2, 53) = "Exécuter l'élimination du step sélectionné?"
        Array_TabellaLingue(2, 54) = "Confirmez-vous l'élimination de l'objet?"

        Array_TabellaLingue(2, 55) = "Exécuter l'élimination de l'ingrédient selectionné?"

        ' The French zero-quantity message keeps the two-line break used for code 56 in the other
        ' rows.
        Array_TabellaLingue(2, 56) = "La quantité de l'ingrédient est 0." & vbCrLf & vbCrLf & "Exécuter la recette?"

        Array_TabellaLingue(2, 57) = "Exécuter l'élimination des recettes selectionnées?"
        Array_TabellaLingue(2, 58) = "Aucune recette selectionnée d'éliminer !!"

        Array_TabellaLingue(2, 59) = "Annuler la modification des recettes?"
        Array_TabellaLingue(2, 60) = "Annuler l'élimination des recettes?"

        Array_TabellaLingue(2, 61) = "Processus d'erreur"
        Array_TabellaLingue(2, 62) = "Attention"

        Array_TabellaLingue(2, 63) = "Le temps est mis à 0." & vbCrLf & vbCrLf & "Exécuter la recette?"

        Array_TabellaLingue(2, 80) = "Selectionner l'outil pour la recette"
        Array_TabellaLingue(2, 81) = "Pas présent le nom de l'ingrédient"
        Array_TabellaLingue(2, 82) = "Avec le contrôle de la température éteint, la vitesse minimale est 1."

        Array_TabellaLingue(2, 83) = "Nom de la recette déjà présent dans les archives"
        Array_TabellaLingue(2, 84) = "Nom de la recette pas présent"

        Array_TabellaLingue(2, 85) = "Erreur à la lecture des recettes sur la carte SD"
        Array_TabellaLingue(2, 86) = "Atteint le numéro maximal des recettes disponibles"
        Array_TabellaLingue(2, 87) = "Carte SD pas présente dans le lecteur."
        Array_TabellaLingue(2, 88) = "Recettes pas présentes sur le disque !!"

        'LINGUA TEDESCA
        'primo elemento LINGUA richiesta 0=italiano 1=inglese 2=francese 
        'secondo elemento Codice da richiamare nella lingua

        'costanti per tasti
        Array_TabellaLingue(3, 1) = "Speichere Rezept"
        ' Row 3 is German. Code 32 "ÄNDERE STEP" is the all-capitals form of code 7 "Ändere STEP",
        ' written out as a literal rather than produced with ToUpper.
        Array_TabellaLingue(3, 2) = "Ändere Rezept"
        Array_TabellaLingue(3, 3) = "Lösche Rezept"
        Array_TabellaLingue(3, 4) = "Lösche Zutat"
        Array_TabellaLingue(3, 5) = "Ändere Zutat"
        Array_TabellaLingue(3, 6) = "Speichere STEP"
        Array_TabellaLingue(3, 7) = "Ändere STEP"
        Array_TabellaLingue(3, 8) = "Zutat"
        Array_TabellaLingue(3, 9) = "Speichere"
        Array_TabellaLingue(3, 10) = "Lösche"
        Array_TabellaLingue(3, 11) = "Ändere"

        Array_TabellaLingue(3, 12) = "(max. 50 Silben)"
        Array_TabellaLingue(3, 13) = "Beschreibung:"
        Array_TabellaLingue(3, 14) = "Titel Rezept:"
        Array_TabellaLingue(3, 15) = "Funktionen:"

        'funzioni per lo step di ricetta
        Array_TabellaLingue(3, 16) = "Zeit (hh:m:ss):"
        Array_TabellaLingue(3, 17) = "Temperatur (°C):"
        Array_TabellaLingue(3, 18) = "MESSER"
        Array_TabellaLingue(3, 19) = "MESSER+RÜHRAUFSATZ"
        Array_TabellaLingue(3, 20) = "MESSER+EINSATZ"
        Array_TabellaLingue(3, 21) = "MESSER+VERSCHLUSS"
        Array_TabellaLingue(3, 22) = "MESSER+RÜHRAUFSATZ+VERSCHLUSS"
        Array_TabellaLingue(3, 23) = "Zubehör:"
        Array_TabellaLingue(3, 24) = "Drehzahl:"

        'funzioni per gli ingredienti
        Array_TabellaLingue(3, 25) = "Menge:"
        Array_TabellaLingue(3, 26) = "Zutat:"
        Array_TabellaLingue(3, 27) = "Ende"

        Array_TabellaLingue(3, 28) = "Neue Zutat"
        Array_TabellaLingue(3, 29) = "Neuer Step"
        Array_TabellaLingue(3, 30) = "Lösche Rezept"

        'testi serie MODIFICA
        Array_TabellaLingue(3, 31) = "NEUER STEP"
        ' The German edit captions 31–37 keep the row 0 order, so code 33 is the delete-step
        ' caption here too.
        Array_TabellaLingue(3, 32) = "ÄNDERE STEP"
        Array_TabellaLingue(3, 33) = "LÖSCHE STEP"
        Array_TabellaLingue(3, 34) = "NEUE ZUTAT"
        Array_TabellaLingue(3, 35) = "ÄNDERE ZUTAT"
        Array_TabellaLingue(3, 36) = "LÖSCHE ZUTAT"
        Array_TabellaLingue(3, 37) = "ENDE ÄNDERUNG"

        Array_TabellaLingue(3, 38) = "DURCHRÜHRBLATT"

        'costanti per messaggi
        Array_TabellaLingue(3, 50) = "Keinen step im rezept anwesend"
        Array_TabellaLingue(3, 51) = "Keine zutat im rezept anwesend"
        Array_TabellaLingue(3, 52) = "Die speicherungsphase des rezepts aufheben?"

        Array_TabellaLingue(3, 53) = "Die löschung des gewählten steps durchführen?"
        Array_TabellaLingue(3, 54) = "Bestätigen sie die löschung?"

        Array_TabellaLingue(3, 55) = "Die löschung der gewählten zutat durchführen?"

        Array_TabellaLingue(3, 56) = "Die menge der zutat ist 0." & vbCrLf & vbCrLf & "Wollen sie das rezept durchführen?"

        Array_TabellaLingue(3, 57) = "Die löschung der gewählten rezepten durchführen?"
        Array_TabellaLingue(3, 58) = "Kein gewähltes rezept zu löschen !!"

        Array_TabellaLingue(3, 59) = "Die Änderungsphase des rezepts aufheben?"
        Array_TabellaLingue(3, 60) = "Die löschungsphase der rezepten aufheben?"

        Array_TabellaLingue(3, 61) = "Fehler-Prozess"
        Array_TabellaLingue(3, 62) = "Achtung"

        Array_TabellaLingue(3, 63) = "Die zeit wird auf 0 gesetzt." & vbCrLf & vbCrLf & "Wollen sie das rezept durchführen?"

        Array_TabellaLingue(3, 80) = "Das zubehör für dieses rezept wählen"
        Array_TabellaLingue(3, 81) = "Name der zutat nicht anwesend"
        Array_TabellaLingue(3, 82) = "Bei temperaturverwaltung aus, ist der minimum drehzahl 1."


        ' Codes 83–88 follow the same order in this row as in the others; the blank lines just
        ' above carry no meaning.
        Array_TabellaLingue(3, 83) = "Rezeptname im archiv anwesend"
        Array_TabellaLingue(3, 84) = "Rezeptname nicht anwesend"

        Array_TabellaLingue(3, 85) = "Fehler beim lesen der rezepten auf SD karte"
        Array_TabellaLingue(3, 86) = "Maximale menge der anwesenden rezepten erreicht"
        Array_TabellaLingue(3, 87) = "SD karte nicht im leser anwesend."
        Array_TabellaLingue(3, 88) = "Keine rezepten auf der scheibe anwesend !!"

        'LINGUA OLANDESE
        'primo elemento LINGUA richiesta 0=italiano 1=inglese 2=francese 
        'secondo elemento Codice da richiamare nella lingua

        'costanti per tasti
        Array_TabellaLingue(4, 1) = "Sla Recept op"
        ' Row 4 is Dutch. Some phrases split the verb around the object, such as code 1 "Sla
        ' Recept op", so joining code 9 "Sla op" with a noun would not rebuild them. Each code has
        ' to stay a complete phrase.
        Array_TabellaLingue(4, 2) = "Verander Recept"
        Array_TabellaLingue(4, 3) = "Wis Recept"
        Array_TabellaLingue(4, 4) = "Wis Ingredient"
        Array_TabellaLingue(4, 5) = "Verander Ingredient"
        Array_TabellaLingue(4, 6) = "Sla STEP op"
        Array_TabellaLingue(4, 7) = "Verander STEP"
        Array_TabellaLingue(4, 8) = "Ingredient"
        Array_TabellaLingue(4, 9) = "Sla op"
        Array_TabellaLingue(4, 10) = "Wis"
        Array_TabellaLingue(4, 11) = "Verander"

        Array_TabellaLingue(4, 12) = "(max. 50 tekens)"
        Array_TabellaLingue(4, 13) = "Beschrijving:"
        Array_TabellaLingue(4, 14) = "Titel Recept:"
        Array_TabellaLingue(4, 15) = "Funkties:"

        'funzioni per lo step di ricetta
        Array_TabellaLingue(4, 16) = "Tijd (hh:m:ss):"
        Array_TabellaLingue(4, 17) = "Temperatuur (°C):"
        Array_TabellaLingue(4, 18) = "SNIJBLADEN"
        Array_TabellaLingue(4, 19) = "SNIJBLADEN+MENGER"
        Array_TabellaLingue(4, 20) = "SNIJBLADEN+MAND"
        Array_TabellaLingue(4, 21) = "SNIJBLADEN+DOSEERDOP"
        Array_TabellaLingue(4, 22) = "SNIJBLADEN+MENGER+DOSEERDOP"
        Array_TabellaLingue(4, 23) = "Gereedschap:"
        Array_TabellaLingue(4, 24) = "Snelheid:"

        'funzioni per gli ingredienti
        Array_TabellaLingue(4, 25) = "Hoeveelheid:"
        Array_TabellaLingue(4, 26) = "Ingredient:"
        Array_TabellaLingue(4, 27) = "Einde"

        Array_TabellaLingue(4, 28) = "Nieuw Ingredient"
        Array_TabellaLingue(4, 29) = "Nieuwe Step"
        Array_TabellaLingue(4, 30) = "Wis Recept"

        'testi serie MODIFICA
        Array_TabellaLingue(4, 31) = "NIEUWE STEP"
        Array_TabellaLingue(4, 32) = "VERANDER STEP"
        Array_TabellaLingue(4, 33) = "WIS STEP"
        Array_TabellaLingue(4, 34) = "NIEUW INGREDIENT"
        Array_TabellaLingue(4, 35) = "VERANDER INGREDIENT"
        Array_TabellaLingue(4, 36) = "WIS INGREDIENT"
        Array_TabellaLingue(4, 37) = "EINDE VERANDERING"

        ' Code 38 in rows 4, 5 and 7 holds the same English words as row 1, "CREAMING PADDLE".
        Array_TabellaLingue(4, 38) = "CREAMING PADDLE"

        'costanti per messaggi
        Array_TabellaLingue(4, 50) = "Geen Step in het recept aanwezig"
        Array_TabellaLingue(4, 51) = "Geen ingredient in het recept aanwezig"
        Array_TabellaLingue(4, 52) = "Het opslaan van het recept annuleren ?"

        Array_TabellaLingue(4, 53) = "Het wissen van de gekozen step uitvoeren ?"
        Array_TabellaLingue(4, 54) = "Bevestigt u het wissen ?"

        Array_TabellaLingue(4, 55) = "Wissen van gekozen ingredient uitvoeren ?"

        Array_TabellaLingue(4, 56) = "De hoeveelheid van het ingredient is 0." & vbCrLf & vbCrLf & "Wilt u het recept uitvoeren ?"

        Array_TabellaLingue(4, 57) = "Wissen van gekozen recepten uitvoeren ?"
        Array_TabellaLingue(4, 58) = "Geen gekozen recept te wissen !!"

        Array_TabellaLingue(4, 59) = "Veranderen van recepten annuleren ?"
        Array_TabellaLingue(4, 60) = "Wissen van recepten annuleren ?"

        Array_TabellaLingue(4, 61) = "Proces fout"
        Array_TabellaLingue(4, 62) = "Aandacht"

        Array_TabellaLingue(4, 63) = "De tijd die is ingesteld op 0." & vbCrLf & vbCrLf & "Wilt u het recept uitvoeren ?"

        Array_TabellaLingue(4, 80) = "Het gereedschap voor dit recept kiezen"
        Array_TabellaLingue(4, 81) = "Naam van het ingredient niet aanwezig"
        Array_TabellaLingue(4, 82) = "Wanneer de temperatuursbesturing uit is, is de minimale snelheid 1."

        Array_TabellaLingue(4, 83) = "Receptnaam in het archief aanwezig"
        Array_TabellaLingue(4, 84) = "Receptnaam niet aanwezig"

        Array_TabellaLingue(4, 85) = "Fout bij het lezen van de recepten op SD card"
        Array_TabellaLingue(4, 86) = "Maximale hoeveelheid van de aanwezige recepten bereikt"
        Array_TabellaLingue(4, 87) = "SD Card niet in de lezer aanwezig."

        Array_TabellaLingue(4, 88) = "Geen recepten op de diskette aanwezig !!"

        ' NORVEGESE 
        'primo elemento LINGUA richiesta 0=italiano 1=inglese 2=francese 
        'secondo elemento Codice da richiamare nella lingua

        'costanti per tasti
        Array_TabellaLingue(5, 1) = "Lagre resept"
        ' Row 5 is Norwegian. Each assignment writes only its own cell, so the order of these
        ' lines has no effect on the result.
        Array_TabellaLingue(5, 2) = "Endre resept"
        Array_TabellaLingue(5, 3) = "Slette resept"

        Array_TabellaLingue(5, 4) = "Slette ingrediens"
        Array_TabellaLingue(5, 5) = "Endre ingrediens"
        Array_TabellaLingue(5, 6) = "Lagre STEG"
        Array_TabellaLingue(5, 7) = "Endre steg"
        Array_TabellaLingue(5, 8) = "Ingrediens"
        Array_TabellaLingue(5, 9) = "Lagre"
        Array_TabellaLingue(5, 10) = "Slette"
        Array_TabellaLingue(5, 11) = "Endre"

        Array_TabellaLingue(5, 12) = "(maks 50 tegn)"
        Array_TabellaLingue(5, 13) = "Beskrivelse:"
        Array_TabellaLingue(5, 14) = "Resepttittel:"
        Array_TabellaLingue(5, 15) = "Funksjoner:"

        'funzioni per lo step di ricetta
        Array_TabellaLingue(5, 16) = "Tid (hh:m:ss)"
        Array_TabellaLingue(5, 17) = "Temperatur (°C):"
        Array_TabellaLingue(5, 18) = "KNIVER"
        Array_TabellaLingue(5, 19) = "KNIVER + BLANDEARMER"
        Array_TabellaLingue(5, 20) = "KNIVER + KURV"
        Array_TabellaLingue(5, 21) = "KNIVER + DEKSEL"
        Array_TabellaLingue(5, 22) = "KNIVER + BLANDEARMER + DEKSEL"
        Array_TabellaLingue(5, 23) = "Verktøy:"
        Array_TabellaLingue(5, 24) = "Hastighet:"

        'funzioni per gli ingredienti
        Array_TabellaLingue(5, 25) = "Mengde:"
        Array_TabellaLingue(5, 26) = "Ingrediens:"
        Array_TabellaLingue(5, 27) = "Slitt"
        Array_TabellaLingue(5, 28) = "Ny ingrediens"
        Array_TabellaLingue(5, 29) = "Nytt steg"
        Array_TabellaLingue(5, 30) = "Slette resept"

        'testi serie MODIFICA
        Array_TabellaLingue(5, 31) = "NYTT STEG"
        Array_TabellaLingue(5, 32) = "REDIGERE STEG"
        Array_TabellaLingue(5, 33) = "SLETTE STEG"
        Array_TabellaLingue(5, 34) = "NY INGREDIENS"
        Array_TabellaLingue(5, 35) = "ENDRE INGREDIENS"
        Array_TabellaLingue(5, 36) = "SLETTE INGREDIENS"
        Array_TabellaLingue(5, 37) = "SLUTT REDIGERING"

        Array_TabellaLingue(5, 38) = "CREAMING PADDLE"

        'costanti per messaggi
        Array_TabellaLingue(5, 50) = "Ingen steg i resepten"
        Array_TabellaLingue(5, 51) = "Ingen ingredienser i resepten"
        Array_TabellaLingue(5, 52) = "Slette reseptlagring?"

        Array_TabellaLingue(5, 53) = "Fortsette å slette valgte steg?"
        Array_TabellaLingue(5, 54) = "Er du sikker på at du vil slette punktet?"

        Array_TabellaLingue(5, 55) = "Fortsette å slette valgte ingrediens?"

        Array_TabellaLingue(5, 56) = "Mengden på ingrediensen er 0." & vbCrLf & vbCrLf & "Fortsette allikevel?"

        Array_TabellaLingue(5, 57) = "Fortsette å slette valgte resepter?"
        Array_TabellaLingue(5, 58) = "Ingen valgt resept å slette!!"

        Array_TabellaLingue(5, 59) = "Avbryte reseptendringene?"
        Array_TabellaLingue(5, 60) = "Avbryte reseptslettingen?"

        Array_TabellaLingue(5, 61) = "Feil Process"
        Array_TabellaLingue(5, 62) = "Forsiktig"

        Array_TabellaLingue(5, 63) = "Tiden er satt til 0." & vbCrLf & vbCrLf & "Fortsett med oppskriften?"

        Array_TabellaLingue(5, 80) = "Velg verktøy for denne resept."
        Array_TabellaLingue(5, 81) = "Mangler navn på ingrediens."
        Array_TabellaLingue(5, 82) = "Uten temperaturstyring, er min hastighet 1."

        Array_TabellaLingue(5, 83) = "Reseptnavn finnes allerede i databasen."
        Array_TabellaLingue(5, 84) = "Mangler navn på resept."

        Array_TabellaLingue(5, 85) = "Feil under lesing av SD kort"
        Array_TabellaLingue(5, 86) = "Maks antall tilgjengelige resepter nådd"
        Array_TabellaLingue(5, 87) = "SD kortet er ikke i stasjonen"

        ' The doubled quote before the closing quote is VB's escape for one quote character, so
        ' the text in this cell ends with a literal double-quote character.
        Array_TabellaLingue(5, 88) = "Ingen oppskrifter på disken!!"""

        ' SPAGNOLO 
        'primo elemento LINGUA richiesta 0=italiano 1=inglese 2=francese 
        'secondo elemento Codice da richiamare nella lingua

        'costanti per tasti
        Array_TabellaLingue(6, 1) = "Memoriza Receta"
        ' Row 6 is Spanish. Like the other rows, codes 1–11 hold one complete phrase per cell.
        Array_TabellaLingue(6, 2) = "Modifica Receta"
        Array_TabellaLingue(6, 3) = "Elimina Receta"
        Array_TabellaLingue(6, 4) = "Elimina Ingrediente"
        Array_TabellaLingue(6, 5) = "Modifica Ingrediente"
        Array_TabellaLingue(6, 6) = "Memoriza STEP"
        Array_TabellaLingue(6, 7) = "Modifica STEP"
        Array_TabellaLingue(6, 8) = "Ingrediente"
        Array_TabellaLingue(6, 9) = "Memoriza"
        Array_TabellaLingue(6, 10) = "Elimina"
        Array_TabellaLingue(6, 11) = "Modifica"

        Array_TabellaLingue(6, 12) = "(max. 50 carácteres)"
        Array_TabellaLingue(6, 13) = "Descripción:"
        Array_TabellaLingue(6, 14) = "Título Receta:"
        Array_TabellaLingue(6, 15) = "Funciones:"

        'funzioni per lo step di ricetta
        Array_TabellaLingue(6, 16) = "Tiempo (hh:m:ss)"
        Array_TabellaLingue(6, 17) = "Temperatura (°C)"
        Array_TabellaLingue(6, 18) = "CUCHILLAS"
        Array_TabellaLingue(6, 19) = "CUCHILLAS+PALAS"
        Array_TabellaLingue(6, 20) = "CUCHILLAS+CESTO"
        Array_TabellaLingue(6, 21) = "CUCHILLAS+TAPÓN"
        Array_TabellaLingue(6, 22) = "CUCHILLAS+PALAS+TAPÓN"
        Array_TabellaLingue(6, 23) = "Accesorio:"
        Array_TabellaLingue(6, 24) = "Velocidad:"

        'funzioni per gli ingredienti
        Array_TabellaLingue(6, 25) = "Cantidad:"
        Array_TabellaLingue(6, 26) = "Ingrediente:"
        Array_TabellaLingue(6, 27) = "Fín"

        Array_TabellaLingue(6, 28) = "Nuevo Ingrediente"
        Array_TabellaLingue(6, 29) = "Nuevo Step"
        Array_TabellaLingue(6, 30) = "Elimina Receta"

        'testi serie MODIFICA
        Array_TabellaLingue(6, 31) = "NUEVO STEP"
        Array_TabellaLingue(6, 32) = "MODIFICA STEP"
        Array_TabellaLingue(6, 33) = "ELIMINA STEP"
        Array_TabellaLingue(6, 34) = "NUEVO INGREDIENTE"
        Array_TabellaLingue(6, 35) = "MODIFICA INGREDIENTE"
        Array_TabellaLingue(6, 36) = "ELIMINA INGREDIENTE"
        Array_TabellaLingue(6, 37) = "FÍN MODIFICA"

        Array_TabellaLingue(6, 38) = "PALA DE BATIDO"

        'costanti per messaggi
        Array_TabellaLingue(6, 50) = "Ningún step está en la receta"
        Array_TabellaLingue(6, 51) = "Ningún ingrediente está en la receta"
        Array_TabellaLingue(6, 52) = "Cancelar la fase de memorización de la receta?"

        Array_TabellaLingue(6, 53) = "Ejecutar la cancelación de lo step seleccionado?"
        Array_TabellaLingue(6, 54) = "Confirmas la operación de cancelación?"

        ' This text has two spaces before "del". Cells are stored exactly as written, so any
        ' comparison against this text has to include both spaces.
        Array_TabellaLingue(6, 55) = "Ejecutar la cancelación  del ingrediente seleccionado?"

        Array_TabellaLingue(6, 56) = "La cantidad del ingrediente es 0." & vbCrLf & vbCrLf & "Seguir con la receta?"

        Array_TabellaLingue(6, 57) = "Ejecutar la cancelación de las recetas seleccionadas?"
        Array_TabellaLingue(6, 58) = "Ninguna receta seleccionada para eliminar!"

        Array_TabellaLingue(6, 59) = "Cancelar la fase de modifica de las recetas?"
        Array_TabellaLingue(6, 60) = "Cancelar la fase de cancelación de las recetas?"

        Array_TabellaLingue(6, 61) = "Error de Proceso"
        Array_TabellaLingue(6, 62) = "Precaución"

        ' Code 63 keeps the two-vbCrLf break before its question, the same layout as code 56 a few
        ' lines up.
        Array_TabellaLingue(6, 63) = "La hora se establece en 0." & vbCrLf & vbCrLf & "Continuar con la receta?"

        Array_TabellaLingue(6, 80) = "Seleccionar el accesorio para la receta"
        Array_TabellaLingue(6, 81) = "Nombre ingrediente no se encuentra"
        Array_TabellaLingue(6, 82) = "Con controle de temperatura apagado, la velocidad mínima es 1."

        Array_TabellaLingue(6, 83) = "Nobre de la receta está en el archivo"
        Array_TabellaLingue(6, 84) = "Nobre de la receta no se encuentra"
        Array_TabellaLingue(6, 85) = "Error durante la lectura de las recetas en la tarjeta SD"
        Array_TabellaLingue(6, 86) = "Alcanzado el número máximo de recetas disponibles"
        Array_TabellaLingue(6, 87) = "Tarjeta SD no está en el lector"
        Array_TabellaLingue(6, 88) = "¡Recetas no están presentes en el disco!"
        'TURCA

        'primo elemento LINGUA richiesta 0=italiano 1=inglese 2=francese 
        'secondo elemento Codice da richiamare nella lingua

        'costanti per tasti
        Array_TabellaLingue(7, 1) = "Reçeteyi Kaydet"
        ' Row 7 is Turkish, per the block comment above. Its literals are stored exactly as the
        ' characters appear in the source, and it fills the same 61 codes as every other row.
        Array_TabellaLingue(7, 2) = "Reçeteyi Deðiþtir"
        Array_TabellaLingue(7, 3) = "Reçeteyi Sil"
        Array_TabellaLingue(7, 4) = "Malzemeyi Sil"
        Array_TabellaLingue(7, 5) = "Malzemeyi Deðiþtir"
        Array_TabellaLingue(7, 6) = "Adýmý Kaydet"
        Array_TabellaLingue(7, 7) = "Adýmý Deðiþtir"
        Array_TabellaLingue(7, 8) = "Malzeme"
        Array_TabellaLingue(7, 9) = "Kaydet"
        Array_TabellaLingue(7, 10) = "Sil"
        Array_TabellaLingue(7, 11) = "Deðiþtir"

        Array_TabellaLingue(7, 12) = "(Maks. 50 Karakter)"
        Array_TabellaLingue(7, 13) = "TariF :"
        Array_TabellaLingue(7, 14) = "Reçete Baþlýðý :"
        Array_TabellaLingue(7, 15) = "Fonksiyonlar :"

        'funzioni per lo step di ricetta
        Array_TabellaLingue(7, 16) = "Zaman(ss:dd:ss) :"
        Array_TabellaLingue(7, 17) = "Sýcaklýk (°C) :"
        Array_TabellaLingue(7, 18) = "Býçaklar"
        Array_TabellaLingue(7, 19) = "Býçaklar + Karýþtýrýcý"
        Array_TabellaLingue(7, 20) = "Býçaklar + Sepet"
        Array_TabellaLingue(7, 21) = "Býçaklar + Üst Kapak"
        Array_TabellaLingue(7, 22) = "Býçakalar + Karýþtýrýcý + Üst Kapak"
        Array_TabellaLingue(7, 23) = "Alet :"
        Array_TabellaLingue(7, 24) = "Hýz :"

        'funzioni per gli ingredienti
        Array_TabellaLingue(7, 25) = "Miktar :"
        Array_TabellaLingue(7, 26) = "Malzeme :"
        Array_TabellaLingue(7, 27) = "Son"

        Array_TabellaLingue(7, 28) = "Yeni Malzeme"
        Array_TabellaLingue(7, 29) = "Yeni Adým"
        Array_TabellaLingue(7, 30) = "Reçeteyi Sil"

        'testi serie MODIFICA
        Array_TabellaLingue(7, 31) = "YENÝ ADIM"
        Array_TabellaLingue(7, 32) = "ADIM DÜZENLE"
        Array_TabellaLingue(7, 33) = "ADIM SÝL"
        Array_TabellaLingue(7, 34) = "YENÝ MALZEME"
        Array_TabellaLingue(7, 35) = "MALZEMEYÝ DEÐÝÞTÝR"
        Array_TabellaLingue(7, 36) = "MALZEMEYÝ SÝL"
        Array_TabellaLingue(7, 37) = "DÜZENLEMEYÝ BÝTÝR"

        Array_TabellaLingue(7, 38) = "CREAMING PADDLE"

        'costanti per messaggi
        Array_TabellaLingue(7, 50) = "Tarifte adým yok"
        Array_TabellaLingue(7, 51) = "Tarifte malzeme yok"
        Array_TabellaLingue(7, 52) = "Reçete kaydetme iptal edilsin mi?"

        Array_TabellaLingue(7, 53) = "Seçilen adýmý silmek için devam edilsin mi?"
        Array_TabellaLingue(7, 54) = "Öðeyi silmek istediðinizden emin misiniz?"
        Array_TabellaLingue(7, 55) = "Seçilen malzemeyi silmek için devam edilsin mi?"
        ' These lines join their parts with + instead of &. With every operand a String, +
        ' concatenates just like &, so the text still contains the blank line from the two vbCrLf
        ' values.
        Array_TabellaLingue(7, 56) = "Malzeme miktarý 0'dýr." + vbCrLf + vbCrLf + "Devam edilsin mi?"
        Array_TabellaLingue(7, 57) = "Seçilen reçeteyi silmek için devam edilsin mi?"
        Array_TabellaLingue(7, 58) = "Silmek için seçilmiþ reçete yok"
        Array_TabellaLingue(7, 59) = "Reçete kaydetme iptal edilsin mi ?."
        Array_TabellaLingue(7, 60) = "Reçete deðiþtirme iptal edilsin mi?."
        Array_TabellaLingue(7, 61) = "Hata Süreci"
        Array_TabellaLingue(7, 62) = "Dikkat"
        Array_TabellaLingue(7, 63) = "Kümesi zaman 0'dýr." + vbCrLf + vbCrLf + "Devam edilsin mi?"

        Array_TabellaLingue(7, 80) = "Bu reçete için kullanýlacak aletleri seçin."
        Array_TabellaLingue(7, 81) = "Malzeme adý eksik."
        Array_TabellaLingue(7, 82) = "Sýcaklýk kontrolü olmadan minimum hýz 1'dir."
        Array_TabellaLingue(7, 83) = "Reçete adý zaten veritabanýnda var."
        Array_TabellaLingue(7, 84) = "Reçete adý eksik"
        Array_TabellaLingue(7, 85) = "SD Kart okunurken hata oluþtu."
        Array_TabellaLingue(7, 86) = "Olabilecek maksimum reçete sayýsýna ulaþýldý."
        Array_TabellaLingue(7, 87) = "Kart yuvasýnda SD kart saptanmadý."
        Array_TabellaLingue(7, 88) = "Diskte reçeteler eksik."

        ' PORTOGHESE
        Array_TabellaLingue(8, 1) = "Memorizar Receita"
        ' Row 8 is Portuguese, the last row this routine fills. Row 9 is allowed by the array
        ' bounds but receives nothing here, so a language index of 9 would read Nothing for every
        ' code, and an index above 9 raises IndexOutOfRangeException.
        Array_TabellaLingue(8, 2) = "Modificar Receita"
        Array_TabellaLingue(8, 3) = "Eliminar Receita"
        Array_TabellaLingue(8, 4) = "Eliminar Ingrediente"
        Array_TabellaLingue(8, 5) = "Modificar Ingrediente"
        Array_TabellaLingue(8, 6) = "Memorizar PASSO"
        Array_TabellaLingue(8, 7) = "Modificar PASSO"
        Array_TabellaLingue(8, 8) = "Ingrediente"
        Array_TabellaLingue(8, 9) = "Guardar"
        Array_TabellaLingue(8, 10) = "Eliminar"
        Array_TabellaLingue(8, 11) = "Modificar"
        Array_TabellaLingue(8, 12) = "(max 50 caracteres)"
        Array_TabellaLingue(8, 13) = "Descrição:"
        Array_TabellaLingue(8, 14) = "Título da Receita:"
        Array_TabellaLingue(8, 15) = "Funções:"
        Array_TabellaLingue(8, 16) = "Tempo (hh:mm:ss):"
        Array_TabellaLingue(8, 17) = "Temperatura (°C):"
        Array_TabellaLingue(8, 18) = "Laminas"
        Array_TabellaLingue(8, 19) = "Laminas + Pás Misturadoras"
        Array_TabellaLingue(8, 20) = "Laminas + Cesto de Vapor"
        Array_TabellaLingue(8, 21) = "Laminas + Tampa"
        Array_TabellaLingue(8, 22) = "Laminas + Pás Misturadoras + Tampa"
        Array_TabellaLingue(8, 23) = "Utensílios:"
        Array_TabellaLingue(8, 24) = "Velocidade:"
        Array_TabellaLingue(8, 25) = "Quantidade:"
        Array_TabellaLingue(8, 26) = "Ingrediente:"
        Array_TabellaLingue(8, 27) = "Concluído"
        Array_TabellaLingue(8, 28) = "Novo Ingrediente"
        Array_TabellaLingue(8, 29) = "Novo Passo"
        Array_TabellaLingue(8, 30) = "Eliminar Receita"
        Array_TabellaLingue(8, 31) = "Novo Passo"
        Array_TabellaLingue(8, 32) = "Editar Passo"
        Array_TabellaLingue(8, 33) = "Eliminar Passo"
        Array_TabellaLingue(8, 34) = "Novo Ingrediente"
        Array_TabellaLingue(8, 35) = "Modificar Ingrediente"
        Array_TabellaLingue(8, 36) = "Eliminar Ingrediente"
        Array_TabellaLingue(8, 37) = "Concluir Processo"
        ' Code 38 completes the 1–38 block for row 8. Its messages then run from 50 to 63 and from
        ' 80 to 88, as in the other rows.
        Array_TabellaLingue(8, 38) = "congelamento pá"
        Array_TabellaLingue(8, 50) = "Nenhum passo assinalado na receita"
        Array_TabellaLingue(8, 51) = "Nenhum ingrediente assinalado na receita"
        Array_TabellaLingue(8, 52) = "Cancelar a memorização da receita?"
        Array_TabellaLingue(8, 53) = "Eliminar o passo seleccionado? ?"
        Array_TabellaLingue(8, 54) = "Tem a certeza que quer eliminar este item? ?"
        Array_TabellaLingue(8, 55) = "Eliminar o ingrediente seleccionado? ?"
        Array_TabellaLingue(8, 56) = "Quantity of the ingredient is 0." & vbCrLf & vbCrLf & "Proceed anyway?"
        Array_TabellaLingue(8, 57) = "Eliminar as receitas seleccionadas ?"
        Array_TabellaLingue(8, 58) = "Nenhuma receita seleccionada para eliminar!!"
        Array_TabellaLingue(8, 59) = "Cancelar modificações da receita?"
        Array_TabellaLingue(8, 60) = "Cancelar a eliminação da receita?"
        Array_TabellaLingue(8, 61) = "Process Error"
        Array_TabellaLingue(8, 62) = "Attention"
        Array_TabellaLingue(8, 63) = "The time is 0." & vbCrLf & vbCrLf & "Proceed with the recipe ?"
        Array_TabellaLingue(8, 80) = "Seleccione os utensílios para esta receita"
        Array_TabellaLingue(8, 81) = "Ingrediente não encontrado"
        Array_TabellaLingue(8, 82) = "With no temperature control, minimum speed is 1."
        Array_TabellaLingue(8, 83) = "Nome da receita já existe no arquivo"
        Array_TabellaLingue(8, 84) = "Receita não encontrada"
        Array_TabellaLingue(8, 85) = "Erro ao ler cartão SD"
        Array_TabellaLingue(8, 86) = "Alcançada quantidade máxima de receitas disponíveis"
        Array_TabellaLingue(8, 87) = "Cartão SD não foi detectado no leitor."
        ' This is the last assignment. After the call, rows 0–8 hold codes 1–38, 50–63 and 80–88,
        ' which is 549 cells. Every other cell keeps what it held before, which is Nothing unless
        ' other code has written it.
        Array_TabellaLingue(8, 88) = "Receita não foi encontrada no disco!!"
    End Sub


End Module
