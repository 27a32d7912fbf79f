Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Manages the product license. freischalten reads the encrypted key file, and Serialdecod turns it
''' into a comma-separated field record kept in _entschlüsselt. get_key hands single fields of that
''' record to the rest of the program by position. gesperrte_ID asks the license server whether the
''' license ID is blocked, or searches the embedded block list when offline or for Open Beta, and
''' leaves the reason in the shared field grund for the block form. CheckKey and CheckBlock test the
''' shape of the serial number field, while Prog_Sperren and remove switch the program to demo mode
''' by overwriting _entschlüsselt with a fixed demo record, so get_key must only run after one of
''' these has filled it.
''' </summary>
Public Module Seriennummer
    ''' <summary>
    ''' Decoded license record shared by the whole module, made of comma-separated fields that
    ''' get_key reads by position. It stays Nothing until freischalten or Prog_Sperren assigns it,
    ''' and get_key splits it on every call, so any get_key call before that throws on the Nothing
    ''' value.
    ''' </summary>
    Private _entschlüsselt As String
    ''' <summary>
    ''' Block reason shared between gesperrte_ID, which writes it, and freischalten, which hands it
    ''' to the gesperrteSRN form. gesperrte_ID treats any non-empty value as "blocked". Its offline
    ''' branch assigns the field only on a match, so a value left from an earlier call stays in
    ''' effect. Prog_Sperren has a parameter of the same name that hides this field and never
    ''' touches it.
    ''' </summary>
    Dim grund As String = ""
    ''' <summary>
    ''' Alphabet for CheckBlock. A character's position here is its numeric value (A=0 … Z=25, 0=26
    ''' … 9=35), and the length 36 is the modulus for the step arithmetic. Characters outside it,
    ''' such as lowercase letters, get IndexOf -1 instead of being rejected outright.
    ''' </summary>
    Dim Charset As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789"
    ''' <summary>
    ''' Embedded block list used by gesperrte_ID when it does not query the server. Each serial
    ''' element holds an id, compared as text with the license ID, and a grund that is shown to the
    ''' user. The entries need not be sorted, because the loop scans all of them. The id Open_Beta
    ''' matches the value get_key returns for a short Open Beta record. An entry with an empty grund
    ''' still blocks, because gesperrte_ID puts the id and a marker in front of the reason.
    ''' </summary>
    Dim serials As XDocument = <?xml version="1.0" encoding="UTF-8"?>
                               <serials>
                                   <!--Open-Beta-->
                                   <serial>
                                       <id>Open_Beta</id>
                                       <grund>Sehr geehrter Anwender,
nach 4 Jahren intensiver Entwicklungszeit ist die Beta-Testphase der Einsatzstellenverwaltung abgeschlossen und das "Open Beta"-Keyfile deaktiviert. Um die Einsatzstellenverwaltung-Software weiterhin nutzen zu können, ist es notwendig, dass Sie Ihren Produktschlüssel löschen und einen neuen beantragen. Dies können Sie unter https://lizenzverwaltung.example/software/lizenz-erwerben/ tun. Wir danken Ihnen für die Teilnahme an der Testphase und wünschen Ihnen weiterhin viel Erfolg bei der Arbeit mit unserer Software.
</grund>
                                   </serial>
                                   <serial>
                                       <id>36</id>
                                       <grund>Sperrung auf eigenen Wunsch</grund>
                                   </serial>
                                   <serial>
                                       <id>37</id>
                                       <grund>Sperrung auf eigenen Wunsch</grund>
                                   </serial>
                                   <serial>
                                       <id>42</id>
                                       <grund>Sperrung auf eigenen Wunsch</grund>
                                   </serial>
                                   <serial>
                                       <id>105</id>
                                       <grund>Interne Entscheidung durch K. Wagner.</grund>
                                   </serial>
                                   <serial>
                                       <id>142</id>
                                       <grund>Sperrung auf eigenen Wunsch</grund>
                                   </serial>
                                   <serial>
                                       <id>148</id>
                                       <grund>Lizenz wird nicht mehr benötigt.</grund>
                                   </serial>
                                   <serial>
                                       <id>151</id>
                                       <grund>Sperrung auf eignen Wunsch</grund>
                                   </serial>
                                   <serial>
                                       <id>174</id>
                                       <grund>Leider war es uns nicht möglich die für Ihre Organisation hinterlegte Kontaktperson zu erreichen.
Da die zuletzt genutzte Version deutlich älter als die derzeitige Version ist müssen wir davon ausgehen, dass die hinterlegte Person möglicherweise nicht mehr zur Nutzung berechtigt ist und haben die Lizenz vorsorglich gesperrt.

Sollten Sie unsere Software weiterhin nutzen wollen, so kontaktieren Sie uns bitte unter folgender E-Mail-Adresse: Support@lizenzverwaltung.example 

Vielen Dank für Ihr Verständnis!</grund>
                                   </serial>
                                   <serial>
                                       <id>187</id>
                                       <grund>Keine offizielle Nutzung mehr.</grund>
                                   </serial>
                                   <serial>
                                       <id>212</id>
                                       <grund>Da Sie auf E-Mails unsererseits bezüglich der Vereinsmitgliedschaft nicht reagiert haben, wird Ihr Konto bis zur Mitgliedsschaft gesperrt.

Für Rückfragen wenden sie sich bitte an K.Wagner@lizenzverwaltung.example</grund>
                                   </serial>
                                   <serial>
                                       <id>220</id>
                                       <grund>Leider war es uns nicht möglich die für Ihre Organisation hinterlegte Kontaktperson zu erreichen.
Da die zuletzt genutzte Version deutlich älter als die derzeitige Version ist müssen wir davon ausgehen, dass die hinterlegte Person möglicherweise nicht mehr zur Nutzung berechtigt ist und haben die Lizenz vorsorglich gesperrt.

Sollten Sie unsere Software weiterhin nutzen wollen, so kontaktieren Sie uns bitte unter folgender E-Mail-Adresse: Support@lizenzverwaltung.example 

Vielen Dank für Ihr Verständnis!</grund>
                                   </serial>
                                   <serial>
                                       <id>237</id>
                                       <grund>Lizenz wird nicht mehr benötigt. Sperrung auf Wunsch des Antragstellers.</grund>
                                   </serial>
                                   <serial>
                                       <id>255</id>
                                       <grund>Lizenz scheint nicht genutzt zu werden.</grund>
                                   </serial>
                                   <serial>
                                       <id>260</id>
                                       <grund>Keine Kontaktmöglichkeit / Keine Aktivierung seit 2015</grund>
                                   </serial>
                                   <serial>
                                       <id>262</id>
                                       <grund>Nach Rücksprache mit Ihrer Wehrführung haben Sie keine Berechtigung die Software für die Organisation Feuerwehr Musterstadt zu nutzen.</grund>
                                   </serial>
                                   <serial>
                                       <id>316</id>
                                       <grund>Anwender bitttet um Sperrung</grund>
                                   </serial>
                                   <serial>
                                       <id>274</id>
                                       <grund>Sperrung auf Anforderung der aktuellen Bereitsschaftsleitung</grund>
                                   </serial>
                                   <serial>
                                       <id>296</id>
                                       <grund>Neue Lizenz</grund>
                                   </serial>
                                   <serial>
                                       <id>298</id>
                                       <grund>Lizenz wurde neu ausgestellt.</grund>
                                   </serial>
                                   <serial>
                                       <id>320</id>
                                       <grund>Auf Anforderung Leitung gesperrt.</grund>
                                   </serial>
                                   <serial>
                                       <id>325</id>
                                       <grund>Keine offizielle Nutzung (Rückmeldung Projektleiter Hochschule Musterstadt)</grund>
                                   </serial>
                                   <serial>
                                       <id>330</id>
                                       <grund>Leider war es uns nicht möglich die für Ihre Organisation hinterlegte Kontaktperson zu erreichen.
Da die zuletzt genutzte Version deutlich älter als die derzeitige Version ist müssen wir davon ausgehen, dass die hinterlegte Person möglicherweise nicht mehr zur Nutzung berechtigt ist und haben die Lizenz vorsorglich gesperrt.

Sollten Sie unsere Software weiterhin nutzen wollen, so kontaktieren Sie uns bitte unter folgender E-Mail-Adresse: Support@lizenzverwaltung.example 

Vielen Dank für Ihr Verständnis!</grund>
                                   </serial>
                                   <serial>
                                       <id>337</id>
                                       <grund>Leider war es uns nicht möglich die für Ihre Organisation hinterlegte Kontaktperson zu erreichen.
Da die zuletzt genutzte Version deutlich älter als die derzeitige Version ist müssen wir davon ausgehen, dass die hinterlegte Person möglicherweise nicht mehr zur Nutzung berechtigt ist und haben die Lizenz vorsorglich gesperrt.

Sollten Sie unsere Software weiterhin nutzen wollen, so kontaktieren Sie uns bitte unter folgender E-Mail-Adresse: Support@lizenzverwaltung.example 

Vielen Dank für Ihr Verständnis!</grund>
                                   </serial>
                                   <serial>
                                       <id>346</id>
                                       <grund>Lizenz wird nicht mehr genutzt.</grund>
                                   </serial>
                                   <serial>
                                       <id>350</id>
                                       <grund>Leider war es uns nicht möglich die für Ihre Organisation hinterlegte Kontaktperson zu erreichen.
Da die zuletzt genutzte Version deutlich älter als die derzeitige Version ist müssen wir davon ausgehen, dass die hinterlegte Person möglicherweise nicht mehr zur Nutzung berechtigt ist und haben die Lizenz vorsorglich gesperrt.

Sollten Sie unsere Software weiterhin nutzen wollen, so kontaktieren Sie uns bitte unter folgender E-Mail-Adresse: Support@lizenzverwaltung.example 

Vielen Dank für Ihr Verständnis!</grund>
                                   </serial>
                                   <serial>
                                       <id>352</id>
                                       <grund>Leider war es uns nicht möglich die für Ihre Organisation hinterlegte Kontaktperson zu erreichen.
Da die zuletzt genutzte Version deutlich älter als die derzeitige Version ist müssen wir davon ausgehen, dass die hinterlegte Person möglicherweise nicht mehr zur Nutzung berechtigt ist und haben die Lizenz vorsorglich gesperrt.

Sollten Sie unsere Software weiterhin nutzen wollen, so kontaktieren Sie uns bitte unter folgender E-Mail-Adresse: Support@lizenzverwaltung.example 

Vielen Dank für Ihr Verständnis!</grund>
                                   </serial>
                                   <serial>
                                       <id>358</id>
                                       <grund>Leider war es uns nicht möglich die für Ihre Organisation hinterlegte Kontaktperson zu erreichen.
Da die zuletzt genutzte Version deutlich älter als die derzeitige Version ist müssen wir davon ausgehen, dass die hinterlegte Person möglicherweise nicht mehr zur Nutzung berechtigt ist und haben die Lizenz vorsorglich gesperrt.

Sollten Sie unsere Software weiterhin nutzen wollen, so kontaktieren Sie uns bitte unter folgender E-Mail-Adresse: Support@lizenzverwaltung.example 

Vielen Dank für Ihr Verständnis!</grund>
                                   </serial>
                                   <serial>
                                       <id>367</id>
                                       <grund>Neuausstellung der Lizenz. </grund>
                                   </serial>
                                   <serial>
                                       <id>377</id>
                                       <grund>Sperrung auf eigenen Wunsch</grund>
                                   </serial>
                                   <serial>
                                       <id>431</id>
                                       <grund>Sperrung auf eigenen Wunsch.</grund>
                                   </serial>
                                   <serial>
                                       <id>432</id>
                                       <grund>Sperrung auf eigenen Wunsch</grund>
                                   </serial>
                                   <serial>
                                       <id>438</id>
                                       <grund>Aufgrund offenere Verpflichtungen gegenüber des Vereins gesperrt.</grund>
                                   </serial>
                                   <serial>
                                       <id>443</id>
                                       <grund>Lizenz wird scheinbar nicht mehr aktiv verwendet.</grund>
                                   </serial>
                                   <serial>
                                       <id>447</id>
                                       <grund>Leider war es uns nicht möglich die für Ihre Organisation hinterlegte Kontaktperson zu erreichen.
Da die zuletzt genutzte Version deutlich älter als die derzeitige Version ist müssen wir davon ausgehen, dass die hinterlegte Person möglicherweise nicht mehr zur Nutzung berechtigt ist und haben die Lizenz vorsorglich gesperrt.

Sollten Sie unsere Software weiterhin nutzen wollen, so kontaktieren Sie uns bitte unter folgender E-Mail-Adresse: Support@lizenzverwaltung.example 

Vielen Dank für Ihr Verständnis!</grund>
                                   </serial>
                                   <serial>
                                       <id>474</id>
                                       <grund>Sperrung auf eigenen Wunsch</grund>
                                   </serial>
                                   <serial>
                                       <id>485</id>
                                       <grund>Neu Ausstellung der Lizenz.</grund>
                                   </serial>
                                   <serial>
                                       <id>494</id>
                                       <grund>Laut Rückmeldung Ihrer Führung ist die Anforderung nicht durch eine Führungskraft autorisiert worden. Weiteres klären Sie bitte intern.
</grund>
                                   </serial>
                                   <serial>
                                       <id>497</id>
                                       <grund>Lizenz wird nicht mehr genutzt. </grund>
                                   </serial>
                                   <serial>
                                       <id>511</id>
                                       <grund>Leider war es uns nicht möglich die für Ihre Organisation hinterlegte Kontaktperson zu erreichen.
Da die zuletzt genutzte Version deutlich älter als die derzeitige Version ist müssen wir davon ausgehen, dass die hinterlegte Person möglicherweise nicht mehr zur Nutzung berechtigt ist und haben die Lizenz vorsorglich gesperrt.

Sollten Sie unsere Software weiterhin nutzen wollen, so kontaktieren Sie uns bitte unter folgender E-Mail-Adresse: Support@lizenzverwaltung.example 

Vielen Dank für Ihr Verständnis!</grund>
                                   </serial>
                                   <serial>
                                       <id>520</id>
                                       <grund>Leider war es uns nicht möglich die für Ihre Organisation hinterlegte Kontaktperson zu erreichen.
Da die zuletzt genutzte Version deutlich älter als die derzeitige Version ist müssen wir davon ausgehen, dass die hinterlegte Person möglicherweise nicht mehr zur Nutzung berechtigt ist und haben die Lizenz vorsorglich gesperrt.

Sollten Sie unsere Software weiterhin nutzen wollen, so kontaktieren Sie uns bitte unter folgender E-Mail-Adresse: Support@lizenzverwaltung.example 

Vielen Dank für Ihr Verständnis!</grund>
                                   </serial>
                                   <serial>
                                       <id>526</id>
                                       <grund>Aufgrund offenere Verpflichtungen gegenüber des Vereins gesperrt.</grund>
                                   </serial>
                                   <serial>
                                       <id>528</id>
                                       <grund>Keine offizielle BOS</grund>
                                   </serial>
                                   <serial>
                                       <id>535</id>
                                       <grund>Lizenz wird scheinbar nicht mehr aktiv verwendet.</grund>
                                   </serial>
                                   <serial>
                                       <id>579</id>
                                       <grund>Antragssteller bittet un Sperrung</grund>
                                   </serial>
                                   <serial>
                                       <id>605</id>
                                       <grund>Neue Lizenz seitens der Organisation.</grund>
                                   </serial>
                                   <serial>
                                       <id>28</id>
                                       <grund>Lizenz wird nicht mehr interne Testzwecke benutzt.</grund>
                                   </serial>
                                   <serial>
                                       <id>614</id>
                                       <grund>Leider war es uns nicht möglich die für Ihre Organisation hinterlegte Kontaktperson zu erreichen.
Da die zuletzt genutzte Version deutlich älter als die derzeitige Version ist müssen wir davon ausgehen, dass die hinterlegte Person möglicherweise nicht mehr zur Nutzung berechtigt ist und haben die Lizenz vorsorglich gesperrt.

Sollten Sie unsere Software weiterhin nutzen wollen, so kontaktieren Sie uns bitte unter folgender E-Mail-Adresse: Support@lizenzverwaltung.example 

Vielen Dank für Ihr Verständnis!</grund>
                                   </serial>
                                   <serial>
                                       <id>615</id>
                                       <grund>Sperrung Aufgrund Neuausstellung. </grund>
                                   </serial>
                                   <serial>
                                       <id>624</id>
                                       <grund>Neue Beantragung durch KBL</grund>
                                   </serial>
                                   <serial>
                                       <id>656</id>
                                       <grund>Sperrung Aufgrund Neuausstellung </grund>
                                   </serial>
                                   <serial>
                                       <id>677</id>
                                       <grund>Sperrung auf eigenen Wunsch</grund>
                                   </serial>
                                   <serial>
                                       <id>734</id>
                                       <grund>Leider war es uns nicht möglich die für Ihre Organisation hinterlegte Kontaktperson zu erreichen.
Da die zuletzt genutzte Version deutlich älter als die derzeitige Version ist müssen wir davon ausgehen, dass die hinterlegte Person möglicherweise nicht mehr zur Nutzung berechtigt ist und haben die Lizenz vorsorglich gesperrt.

Sollten Sie unsere Software weiterhin nutzen wollen, so kontaktieren Sie uns bitte unter folgender E-Mail-Adresse: Support@lizenzverwaltung.example 

Vielen Dank für Ihr Verständnis!</grund>
                                   </serial>
                                   <serial>
                                       <id>742</id>
                                       <grund>eigener Wunsch</grund>
                                   </serial>
                                   <serial>
                                       <id>754</id>
                                       <grund>Nach Rücksprache mit dem Lizenzeigner wird diese nicht weiter benutzt</grund>
                                   </serial>
                                   <serial>
                                       <id>778</id>
                                       <grund>Leider war es uns nicht möglich die für Ihre Organisation hinterlegte Kontaktperson zu erreichen.
Da die zuletzt genutzte Version deutlich älter als die derzeitige Version ist müssen wir davon ausgehen, dass die hinterlegte Person möglicherweise nicht mehr zur Nutzung berechtigt ist und haben die Lizenz vorsorglich gesperrt.

Sollten Sie unsere Software weiterhin nutzen wollen, so kontaktieren Sie uns bitte unter folgender E-Mail-Adresse: Support@lizenzverwaltung.example 

Vielen Dank für Ihr Verständnis!</grund>
                                   </serial>
                                   <serial>
                                       <id>776</id>
                                       <grund>Anwender bittet um Sperrung</grund>
                                   </serial>
                                   <serial>
                                       <id>796</id>
                                       <grund>Lizenz wird aufgrund von Verlust und Umbenennung nicht mehr genutzt.
(vgl. https://support.lizenzverwaltung.example/#ticket/zoom/288)</grund>
                                   </serial>
                                   <serial>
                                       <id>809</id>
                                       <grund>Sperrung auf eigenen Wunsch</grund>
                                   </serial>
                                   <serial>
                                       <id>845</id>
                                       <grund>Sperrung auf eigenen Wunsch</grund>
                                   </serial>
                                   <serial>
                                       <id>868</id>
                                       <grund>Leider war es uns nicht möglich die für Ihre Organisation hinterlegte Kontaktperson zu erreichen.
Da die zuletzt genutzte Version deutlich älter als die derzeitige Version ist müssen wir davon ausgehen, dass die hinterlegte Person möglicherweise nicht mehr zur Nutzung berechtigt ist und haben die Lizenz vorsorglich gesperrt.

Sollten Sie unsere Software weiterhin nutzen wollen, so kontaktieren Sie uns bitte unter folgender E-Mail-Adresse: Support@lizenzverwaltung.example 

Vielen Dank für Ihr Verständnis!</grund>
                                   </serial>
                                   <serial>
                                       <id>884</id>
                                       <grund></grund>
                                   </serial>
                                   <serial>
                                       <id>886</id>
                                       <grund>Lizenz wird scheinbar nicht mehr aktiv verwendet.</grund>
                                   </serial>
                                   <serial>
                                       <id>907</id>
                                       <grund>Lizenz wird scheinbar nicht mehr aktiv verwendet.</grund>
                                   </serial>
                                   <serial>
                                       <id>974</id>
                                       <grund>Lizenz wird nicht mehr verwendet. </grund>
                                   </serial>
                                   <serial>
                                       <id>989</id>
                                       <grund>Leider war es uns nicht möglich die für Ihre Organisation hinterlegte Kontaktperson zu erreichen.
Da die zuletzt genutzte Version deutlich älter als die derzeitige Version ist müssen wir davon ausgehen, dass die hinterlegte Person möglicherweise nicht mehr zur Nutzung berechtigt ist und haben die Lizenz vorsorglich gesperrt.

Sollten Sie unsere Software weiterhin nutzen wollen, so kontaktieren Sie uns bitte unter folgender E-Mail-Adresse: Support@lizenzverwaltung.example 

Vielen Dank für Ihr Verständnis!</grund>
                                   </serial>
                                   <serial>
                                       <id>1340</id>
                                       <grund>Leider war es uns nicht möglich die für Ihre Organisation hinterlegte Kontaktperson zu erreichen.
Da die zuletzt genutzte Version deutlich älter als die derzeitige Version ist müssen wir davon ausgehen, dass die hinterlegte Person möglicherweise nicht mehr zur Nutzung berechtigt ist und haben die Lizenz vorsorglich gesperrt.

Sollten Sie unsere Software weiterhin nutzen wollen, so kontaktieren Sie uns bitte unter folgender E-Mail-Adresse: Support@lizenzverwaltung.example 

Vielen Dank für Ihr Verständnis!</grund>
                                   </serial>
                                   <serial>
                                       <id>1001</id>
                                       <grund>Leider war es uns nicht möglich die für Ihre Organisation hinterlegte Kontaktperson zu erreichen.
Da die zuletzt genutzte Version deutlich älter als die derzeitige Version ist müssen wir davon ausgehen, dass die hinterlegte Person möglicherweise nicht mehr zur Nutzung berechtigt ist und haben die Lizenz vorsorglich gesperrt.

Sollten Sie unsere Software weiterhin nutzen wollen, so kontaktieren Sie uns bitte unter folgender E-Mail-Adresse: Support@lizenzverwaltung.example 

Vielen Dank für Ihr Verständnis!</grund>
                                   </serial>
                                   <serial>
                                       <id>1030</id>
                                       <grund>Neu Ausstellung für die fueko</grund>
                                   </serial>
                                   <serial>
                                       <id>1035</id>
                                       <grund>Lizenz wird scheinbar nicht mehr aktiv verwendet.</grund>
                                   </serial>
                                   <serial>
                                       <id>1034</id>
                                       <grund>Wir stellten Ihnen bereits einen neuen Produktschlüssel aus.</grund>
                                   </serial>
                                   <serial>
                                       <id>1060</id>
                                       <grund>Lizenz wird nicht mehr verwendet.</grund>
                                   </serial>
                                   <serial>
                                       <id>1061</id>
                                       <grund>Leider war es uns nicht möglich die für Ihre Organisation hinterlegte Kontaktperson zu erreichen.
Da die zuletzt genutzte Version deutlich älter als die derzeitige Version ist müssen wir davon ausgehen, dass die hinterlegte Person möglicherweise nicht mehr zur Nutzung berechtigt ist und haben die Lizenz vorsorglich gesperrt.

Sollten Sie unsere Software weiterhin nutzen wollen, so kontaktieren Sie uns bitte unter folgender E-Mail-Adresse: Support@lizenzverwaltung.example 

Vielen Dank für Ihr Verständnis!</grund>
                                   </serial>
                                   <serial>
                                       <id>1075</id>
                                       <grund>Leider war es uns nicht möglich die für Ihre Organisation hinterlegte Kontaktperson zu erreichen.
Da die zuletzt genutzte Version deutlich älter als die derzeitige Version ist müssen wir davon ausgehen, dass die hinterlegte Person möglicherweise nicht mehr zur Nutzung berechtigt ist und haben die Lizenz vorsorglich gesperrt.

Sollten Sie unsere Software weiterhin nutzen wollen, so kontaktieren Sie uns bitte unter folgender E-Mail-Adresse: Support@lizenzverwaltung.example 

Vielen Dank für Ihr Verständnis!</grund>
                                   </serial>
                                   <serial>
                                       <id>1080</id>
                                       <grund>Keine BOS.</grund>
                                   </serial>
                                   <serial>
                                       <id>1082</id>
                                       <grund>Keine Nutzung. </grund>
                                   </serial>
                                   <serial>
                                       <id>1083</id>
                                       <grund>Leider war es uns nicht möglich die für Ihre Organisation hinterlegte Kontaktperson zu erreichen.
Da die zuletzt genutzte Version deutlich älter als die derzeitige Version ist müssen wir davon ausgehen, dass die hinterlegte Person möglicherweise nicht mehr zur Nutzung berechtigt ist und haben die Lizenz vorsorglich gesperrt.

Sollten Sie unsere Software weiterhin nutzen wollen, so kontaktieren Sie uns bitte unter folgender E-Mail-Adresse: Support@lizenzverwaltung.example 

Vielen Dank für Ihr Verständnis!</grund>
                                   </serial>
                                   <serial>
                                       <id>1127</id>
                                       <grund>Es wurde ein neuer Schlüssel beantragt. </grund>
                                   </serial>
                                   <serial>
                                       <id>1135</id>
                                       <grund>Neue Anfrage</grund>
                                   </serial>
                                   <serial>
                                       <id>1156</id>
                                       <grund>Sperrung auf eigenen Wunsch</grund>
                                   </serial>
                                   <serial>
                                       <id>1174</id>
                                       <grund>Neuausstellung</grund>
                                   </serial>
                                   <serial>
                                       <id>1236</id>
                                       <grund>Sperrung auf eigenen Wunsch</grund>
                                   </serial>
                                   <serial>
                                       <id>1269</id>
                                       <grund>Leider war es uns nicht möglich die für Ihre Organisation hinterlegte Kontaktperson zu erreichen.
Da die zuletzt genutzte Version deutlich älter als die derzeitige Version ist müssen wir davon ausgehen, dass die hinterlegte Person möglicherweise nicht mehr zur Nutzung berechtigt ist und haben die Lizenz vorsorglich gesperrt.

Sollten Sie unsere Software weiterhin nutzen wollen, so kontaktieren Sie uns bitte unter folgender E-Mail-Adresse: Support@lizenzverwaltung.example 

Vielen Dank für Ihr Verständnis!</grund>
                                   </serial>
                                   <serial>
                                       <id>1270</id>
                                       <grund>Sperrung auf eigenen Wunsch</grund>
                                   </serial>
                                   <serial>
                                       <id>1297</id>
                                       <grund>Leider war es uns nicht möglich die für Ihre Organisation hinterlegte Kontaktperson zu erreichen.
Da die zuletzt genutzte Version deutlich älter als die derzeitige Version ist müssen wir davon ausgehen, dass die hinterlegte Person möglicherweise nicht mehr zur Nutzung berechtigt ist und haben die Lizenz vorsorglich gesperrt.

Sollten Sie unsere Software weiterhin nutzen wollen, so kontaktieren Sie uns bitte unter folgender E-Mail-Adresse: Support@lizenzverwaltung.example 

Vielen Dank für Ihr Verständnis!</grund>
                                   </serial>
                                   <serial>
                                       <id>1301</id>
                                       <grund>Antragsteller nicht mehr in der Organisation tätig. </grund>
                                   </serial>
                                   <serial>
                                       <id>1333</id>
                                       <grund>Sperrung auf Anforderung des Antragssteller</grund>
                                   </serial>
                                   <serial>
                                       <id>1348</id>
                                       <grund>Leider war es uns nicht möglich die für Ihre Organisation hinterlegte Kontaktperson zu erreichen.
Da die zuletzt genutzte Version deutlich älter als die derzeitige Version ist müssen wir davon ausgehen, dass die hinterlegte Person möglicherweise nicht mehr zur Nutzung berechtigt ist und haben die Lizenz vorsorglich gesperrt.

Sollten Sie unsere Software weiterhin nutzen wollen, so kontaktieren Sie uns bitte unter folgender E-Mail-Adresse: Support@lizenzverwaltung.example 

Vielen Dank für Ihr Verständnis!</grund>
                                   </serial>
                                   <serial>
                                       <id>1377</id>
                                       <grund>Leider war es uns nicht möglich die für Ihre Organisation hinterlegte Kontaktperson zu erreichen.
Da die zuletzt genutzte Version deutlich älter als die derzeitige Version ist müssen wir davon ausgehen, dass die hinterlegte Person möglicherweise nicht mehr zur Nutzung berechtigt ist und haben die Lizenz vorsorglich gesperrt.

Sollten Sie unsere Software weiterhin nutzen wollen, so kontaktieren Sie uns bitte unter folgender E-Mail-Adresse: Support@lizenzverwaltung.example 

Vielen Dank für Ihr Verständnis!</grund>
                                   </serial>
                                   <serial>
                                       <id>1389</id>
                                       <grund>Lizenz wird scheinbar nicht mehr aktiv verwendet.</grund>
                                   </serial>
                                   <serial>
                                       <id>1411</id>
                                       <grund>Auf eigenen Wunsch</grund>
                                   </serial>
                                   <serial>
                                       <id>1419</id>
                                       <grund>Wir haben Ihrer Wehr einen neuen Produktschlüssel ausgetstellt.</grund>
                                   </serial>
                                   <serial>
                                       <id>1430</id>
                                       <grund>Lizenz wird scheinbar nicht mehr aktiv verwendet.</grund>
                                   </serial>
                                   <serial>
                                       <id>1486</id>
                                       <grund>Lizenz wird scheinbar nicht mehr aktiv verwendet.</grund>
                                   </serial>
                                   <serial>
                                       <id>1487</id>
                                       <grund>Leider war es uns nicht möglich die für Ihre Organisation hinterlegte Kontaktperson zu erreichen.
Da die zuletzt genutzte Version deutlich älter als die derzeitige Version ist müssen wir davon ausgehen, dass die hinterlegte Person möglicherweise nicht mehr zur Nutzung berechtigt ist und haben die Lizenz vorsorglich gesperrt.

Sollten Sie unsere Software weiterhin nutzen wollen, so kontaktieren Sie uns bitte unter folgender E-Mail-Adresse: Support@lizenzverwaltung.example 

Vielen Dank für Ihr Verständnis!</grund>
                                   </serial>
                                   <serial>
                                       <id>1496</id>
                                       <grund>Laut Rückmeldung Ihrer Führung ist die Anforderung nicht durch eine Führungskraft autorisiert worden. Weiteres klären Sie bitte intern.

Für Rückfragen wenden Sie sich bitte an K.Wagner@lizenzverwaltung.example</grund>
                                   </serial>
                                   <serial>
                                       <id>1503</id>
                                       <grund>Durch Anforderung der Wehr</grund>
                                   </serial>
                                   <serial>
                                       <id>1544</id>
                                       <grund>Sperung Aufgrund neuer Lizenz</grund>
                                   </serial>
                                   <serial>
                                       <id>1551</id>
                                       <grund>Leider war es uns nicht möglich die für Ihre Organisation hinterlegte Kontaktperson zu erreichen.
Da die zuletzt genutzte Version deutlich älter als die derzeitige Version ist müssen wir davon ausgehen, dass die hinterlegte Person möglicherweise nicht mehr zur Nutzung berechtigt ist und haben die Lizenz vorsorglich gesperrt.

Sollten Sie unsere Software weiterhin nutzen wollen, so kontaktieren Sie uns bitte unter folgender E-Mail-Adresse: Support@lizenzverwaltung.example 

Vielen Dank für Ihr Verständnis!</grund>
                                   </serial>
                                   <serial>
                                       <id>1562</id>
                                       <grund>Leider war es uns nicht möglich die für Ihre Organisation hinterlegte Kontaktperson zu erreichen.
Da die zuletzt genutzte Version deutlich älter als die derzeitige Version ist müssen wir davon ausgehen, dass die hinterlegte Person möglicherweise nicht mehr zur Nutzung berechtigt ist und haben die Lizenz vorsorglich gesperrt.

Sollten Sie unsere Software weiterhin nutzen wollen, so kontaktieren Sie uns bitte unter folgender E-Mail-Adresse: Support@lizenzverwaltung.example 

Vielen Dank für Ihr Verständnis!</grund>
                                   </serial>
                                   <serial>
                                       <id>1577</id>
                                       <grund>Sperrung nach Rücksprache </grund>
                                   </serial>
                                   <serial>
                                       <id>1604</id>
                                       <grund>Sperrung auf Wunsch der Organisation. </grund>
                                   </serial>
                                   <serial>
                                       <id>1676</id>
                                       <grund>Sperrug auf eigenen Wunsch</grund>
                                   </serial>
                                   <serial>
                                       <id>1680</id>
                                       <grund>Laut Rückmeldung Ihrer Führung ist die Anforderung nicht durch eine Führungskraft autorisiert worden. Weiteres klären Sie bitte intern mit Herrn Becker

Für Rückfragen wenden Sie sich bitte an K.Wagner@lizenzverwaltung.example</grund>
                                   </serial>
                                   <serial>
                                       <id>1712</id>
                                       <grund>Leider war es uns nicht möglich die für Ihre Organisation hinterlegte Kontaktperson zu erreichen.
Da die zuletzt genutzte Version deutlich älter als die derzeitige Version ist müssen wir davon ausgehen, dass die hinterlegte Person möglicherweise nicht mehr zur Nutzung berechtigt ist und haben die Lizenz vorsorglich gesperrt.

Sollten Sie unsere Software weiterhin nutzen wollen, so kontaktieren Sie uns bitte unter folgender E-Mail-Adresse: Support@lizenzverwaltung.example 

Vielen Dank für Ihr Verständnis!</grund>
                                   </serial>
                                   <serial>
                                       <id>1803</id>
                                       <grund>Leider war es uns nicht möglich die für Ihre Organisation hinterlegte Kontaktperson zu erreichen.
Da die zuletzt genutzte Version deutlich älter als die derzeitige Version ist müssen wir davon ausgehen, dass die hinterlegte Person möglicherweise nicht mehr zur Nutzung berechtigt ist und haben die Lizenz vorsorglich gesperrt.

Sollten Sie unsere Software weiterhin nutzen wollen, so kontaktieren Sie uns bitte unter folgender E-Mail-Adresse: Support@lizenzverwaltung.example 

Vielen Dank für Ihr Verständnis!</grund>
                                   </serial>
                                   <serial>
                                       <id>1815</id>
                                       <grund>Leider war es uns nicht möglich die für Ihre Organisation hinterlegte Kontaktperson zu erreichen.
Da die zuletzt genutzte Version deutlich älter als die derzeitige Version ist müssen wir davon ausgehen, dass die hinterlegte Person möglicherweise nicht mehr zur Nutzung berechtigt ist und haben die Lizenz vorsorglich gesperrt.

Sollten Sie unsere Software weiterhin nutzen wollen, so kontaktieren Sie uns bitte unter folgender E-Mail-Adresse: Support@lizenzverwaltung.example 

Vielen Dank für Ihr Verständnis!</grund>
                                   </serial>
                                   <serial>
                                       <id>1818</id>
                                       <grund>Leider war es uns nicht möglich die für Ihre Organisation hinterlegte Kontaktperson zu erreichen.
Da die zuletzt genutzte Version deutlich älter als die derzeitige Version ist müssen wir davon ausgehen, dass die hinterlegte Person möglicherweise nicht mehr zur Nutzung berechtigt ist und haben die Lizenz vorsorglich gesperrt.

Sollten Sie unsere Software weiterhin nutzen wollen, so kontaktieren Sie uns bitte unter folgender E-Mail-Adresse: Support@lizenzverwaltung.example 

Vielen Dank für Ihr Verständnis!</grund>
                                   </serial>
                                   <serial>
                                       <id>1831</id>
                                       <grund>Auf eigenen Wunsch</grund>
                                   </serial>
                                   <serial>
                                       <id>1857</id>
                                       <grund>Testschlüssel intern</grund>
                                   </serial>
                                   <serial>
                                       <id>1920</id>
                                       <grund>Nach Aufforderung durch Bereitschaftsleiter Hr. P. gesperrt.
</grund>
                                   </serial>
                                   <serial>
                                       <id>1931</id>
                                       <grund>Leider war es uns nicht möglich die für Ihre Organisation hinterlegte Kontaktperson zu erreichen.
Da die zuletzt genutzte Version deutlich älter als die derzeitige Version ist müssen wir davon ausgehen, dass die hinterlegte Person möglicherweise nicht mehr zur Nutzung berechtigt ist und haben die Lizenz vorsorglich gesperrt.

Sollten Sie unsere Software weiterhin nutzen wollen, so kontaktieren Sie uns bitte unter folgender E-Mail-Adresse: Support@lizenzverwaltung.example 

Vielen Dank für Ihr Verständnis!</grund>
                                   </serial>
                                   <serial>
                                       <id>1949</id>
                                       <grund>Wird nicht genutzt, nennung unter referenz nichtgewünscht.

Siehe Ticket 68783

In Absprache mit Max gesperrt</grund>
                                   </serial>
                                   <serial>
                                       <id>1965</id>
                                       <grund>Nach Rücksprache mit stv. BL ist die genannte Person nicht mehr zur Nutzung berechtigt, da nicht mehr im KatS aktiv.
Umschreibung auf den stv. BL mit LID 3473</grund>
                                   </serial>
                                   <serial>
                                       <id>1966</id>
                                       <grund>Org. ist nicht mehr im KatS tätig.</grund>
                                   </serial>
                                   <serial>
                                       <id>1995</id>
                                       <grund>Sperrung durch Wehrleiter</grund>
                                   </serial>
                                   <serial>
                                       <id>2011</id>
                                       <grund>Leider war es uns nicht möglich die für Ihre Organisation hinterlegte Kontaktperson zu erreichen.
Da die zuletzt genutzte Version deutlich älter als die derzeitige Version ist müssen wir davon ausgehen, dass die hinterlegte Person möglicherweise nicht mehr zur Nutzung berechtigt ist und haben die Lizenz vorsorglich gesperrt.

Sollten Sie unsere Software weiterhin nutzen wollen, so kontaktieren Sie uns bitte unter folgender E-Mail-Adresse: Support@lizenzverwaltung.example 

Vielen Dank für Ihr Verständnis!</grund>
                                   </serial>
                                   <serial>
                                       <id>2032</id>
                                       <grund>Aufgrund offenen Rechnungen gegenüber dem Verein ist diese Lizenz gesperrt</grund>
                                   </serial>
                                   <serial>
                                       <id>2081</id>
                                       <grund>Nach Rücksprache mit Ihrer Wehrführung wurde eine neue Lizenz ausgestellt.</grund>
                                   </serial>
                                   <serial>
                                       <id>2093</id>
                                       <grund>Lizenz wird nicht verwendet.</grund>
                                   </serial>
                                   <serial>
                                       <id>2145</id>
                                       <grund>Sperrung auf eigenen Wunsch durch Antragsteller.</grund>
                                   </serial>
                                   <serial>
                                       <id>2224</id>
                                       <grund>Leider war es uns nicht möglich die für Ihre Organisation hinterlegte Kontaktperson zu erreichen.
Da die zuletzt genutzte Version deutlich älter als die derzeitige Version ist müssen wir davon ausgehen, dass die hinterlegte Person möglicherweise nicht mehr zur Nutzung berechtigt ist und haben die Lizenz vorsorglich gesperrt.

Sollten Sie unsere Software weiterhin nutzen wollen, so kontaktieren Sie uns bitte unter folgender E-Mail-Adresse: Support@lizenzverwaltung.example 

Vielen Dank für Ihr Verständnis!</grund>
                                   </serial>
                                   <serial>
                                       <id>2177</id>
                                       <grund>Leider war es uns nicht möglich die für Ihre Organisation hinterlegte Kontaktperson zu erreichen.
Da die zuletzt genutzte Version deutlich älter als die derzeitige Version ist müssen wir davon ausgehen, dass die hinterlegte Person möglicherweise nicht mehr zur Nutzung berechtigt ist und haben die Lizenz vorsorglich gesperrt.

Sollten Sie unsere Software weiterhin nutzen wollen, so kontaktieren Sie uns bitte unter folgender E-Mail-Adresse: Support@lizenzverwaltung.example 

Vielen Dank für Ihr Verständnis!</grund>
                                   </serial>
                                   <serial>
                                       <id>2201</id>
                                       <grund>Sperrung auf eigenen Wunsch.</grund>
                                   </serial>
                                   <serial>
                                       <id>2247</id>
                                       <grund>Lizenz wird scheinbar nicht mehr aktiv verwendet.</grund>
                                   </serial>
                                   <serial>
                                       <id>2270</id>
                                       <grund>Leider war es uns nicht möglich die für Ihre Organisation hinterlegte Kontaktperson zu erreichen.
Da die zuletzt genutzte Version deutlich älter als die derzeitige Version ist müssen wir davon ausgehen, dass die hinterlegte Person möglicherweise nicht mehr zur Nutzung berechtigt ist und haben die Lizenz vorsorglich gesperrt.

Sollten Sie unsere Software weiterhin nutzen wollen, so kontaktieren Sie uns bitte unter folgender E-Mail-Adresse: Support@lizenzverwaltung.example 

Vielen Dank für Ihr Verständnis!</grund>
                                   </serial>
                                   <serial>
                                       <id>2301</id>
                                       <grund>Leider war es uns nicht möglich die für Ihre Organisation hinterlegte Kontaktperson zu erreichen.
Da die zuletzt genutzte Version deutlich älter als die derzeitige Version ist müssen wir davon ausgehen, dass die hinterlegte Person möglicherweise nicht mehr zur Nutzung berechtigt ist und haben die Lizenz vorsorglich gesperrt.

Sollten Sie unsere Software weiterhin nutzen wollen, so kontaktieren Sie uns bitte unter folgender E-Mail-Adresse: Support@lizenzverwaltung.example 

Vielen Dank für Ihr Verständnis!</grund>
                                   </serial>
                                   <serial>
                                       <id>2320</id>
                                       <grund>Seit 2018 keine Aktivierung / E-Mailadresse nicht mehr aktuell</grund>
                                   </serial>
                                   <serial>
                                       <id>2352</id>
                                       <grund>Leider war es uns nicht möglich die für Ihre Organisation hinterlegte Kontaktperson zu erreichen.
Da die zuletzt genutzte Version deutlich älter als die derzeitige Version ist müssen wir davon ausgehen, dass die hinterlegte Person möglicherweise nicht mehr zur Nutzung berechtigt ist und haben die Lizenz vorsorglich gesperrt.

Sollten Sie unsere Software weiterhin nutzen wollen, so kontaktieren Sie uns bitte unter folgender E-Mail-Adresse: Support@lizenzverwaltung.example 

Vielen Dank für Ihr Verständnis!</grund>
                                   </serial>
                                   <serial>
                                       <id>2366</id>
                                       <grund>Lizenz wird scheinbar nicht mehr aktiv verwendet.</grund>
                                   </serial>
                                   <serial>
                                       <id>2431</id>
                                       <grund>Sperrung erfolgte nach Rücksprache mit Ihrer Organisation</grund>
                                   </serial>
                                   <serial>
                                       <id>2452</id>
                                       <grund>Lizenz wird scheinbar nicht mehr aktiv verwendet.</grund>
                                   </serial>
                                   <serial>
                                       <id>2500</id>
                                       <grund>Leider war es uns nicht möglich die für Ihre Organisation hinterlegte Kontaktperson zu erreichen.
Da die zuletzt genutzte Version deutlich älter als die derzeitige Version ist müssen wir davon ausgehen, dass die hinterlegte Person möglicherweise nicht mehr zur Nutzung berechtigt ist und haben die Lizenz vorsorglich gesperrt.

Sollten Sie unsere Software weiterhin nutzen wollen, so kontaktieren Sie uns bitte unter folgender E-Mail-Adresse: Support@lizenzverwaltung.example 

Vielen Dank für Ihr Verständnis!</grund>
                                   </serial>
                                   <serial>
                                       <id>2513</id>
                                       <grund>Nach Rückmeldung Ihrer Organisation sind Sie dort nicht mehr tätig.</grund>
                                   </serial>
                                   <serial>
                                       <id>2514</id>
                                       <grund>Aufgrund offener Verpflichtungen gegenüber des Vereins gesperrt.</grund>
                                   </serial>
                                   <serial>
                                       <id>2527</id>
                                       <grund>Wird nicht mehr benötigt.</grund>
                                   </serial>
                                   <serial>
                                       <id>2529</id>
                                       <grund>Lizenz wird nicht mehr verwendet.</grund>
                                   </serial>
                                   <serial>
                                       <id>2638</id>
                                       <grund>E-Mail von Herrn Schulz (Leiter Rotkreuz-Dienste / Servicestelle Ehrenamt)
Herr Meier ist kein Mitglied der Org. mehr.
Die Lizenz wird gesperrt und eine neue an Herrn Schulz vergeben.</grund>
                                   </serial>
                                   <serial>
                                       <id>2663</id>
                                       <grund>Leider war es uns nicht möglich die für Ihre Organisation hinterlegte Kontaktperson zu erreichen.
Da die zuletzt genutzte Version deutlich älter als die derzeitige Version ist müssen wir davon ausgehen, dass die hinterlegte Person möglicherweise nicht mehr zur Nutzung berechtigt ist und haben die Lizenz vorsorglich gesperrt.

Sollten Sie unsere Software weiterhin nutzen wollen, so kontaktieren Sie uns bitte unter folgender E-Mail-Adresse: Support@lizenzverwaltung.example 

Vielen Dank für Ihr Verständnis!
</grund>
                                   </serial>
                                   <serial>
                                       <id>2673</id>
                                       <grund>Produktschlüssel bereits vorhanden. </grund>
                                   </serial>
                                   <serial>
                                       <id>2700</id>
                                       <grund>Leider war es uns nicht möglich die für Ihre Organisation hinterlegte Kontaktperson zu erreichen.
Da die zuletzt genutzte Version deutlich älter als die derzeitige Version ist müssen wir davon ausgehen, dass die hinterlegte Person möglicherweise nicht mehr zur Nutzung berechtigt ist und haben die Lizenz vorsorglich gesperrt.

Sollten Sie unsere Software weiterhin nutzen wollen, so kontaktieren Sie uns bitte unter folgender E-Mail-Adresse: Support@lizenzverwaltung.example 

Vielen Dank für Ihr Verständnis!
</grund>
                                   </serial>
                                   <serial>
                                       <id>2757</id>
                                       <grund>Sperrung auf Wunsch der Organisation. </grund>
                                   </serial>
                                   <serial>
                                       <id>2781</id>
                                       <grund>Lizenz wird scheinbar nicht mehr aktiv verwendet.</grund>
                                   </serial>
                                   <serial>
                                       <id>2793</id>
                                       <grund>Lizenz wird scheinbar nicht mehr aktiv verwendet.</grund>
                                   </serial>
                                   <serial>
                                       <id>2840</id>
                                       <grund>Auf eigenen Wunsch</grund>
                                   </serial>
                                   <serial>
                                       <id>2814</id>
                                       <grund>Leider war es uns nicht möglich die für Ihre Organisation hinterlegte Kontaktperson zu erreichen.
Da die zuletzt genutzte Version deutlich älter als die derzeitige Version ist müssen wir davon ausgehen, dass die hinterlegte Person möglicherweise nicht mehr zur Nutzung berechtigt ist und haben die Lizenz vorsorglich gesperrt.

Sollten Sie unsere Software weiterhin nutzen wollen, so kontaktieren Sie uns bitte unter folgender E-Mail-Adresse: Support@lizenzverwaltung.example 

Vielen Dank für Ihr Verständnis!
</grund>
                                   </serial>
                                   <serial>
                                       <id>2818</id>
                                       <grund>Lizenz wird scheinbar nicht mehr aktiv verwendet.</grund>
                                   </serial>
                                   <!--interner Test test1-->
                                   <serial>
                                       <id>2838</id>
                                       <grund>Test Anfrage intern</grund>
                                   </serial>
                                   <serial>
                                       <id>2892</id>
                                       <grund>Fehlerhafte Lizenz</grund>
                                   </serial>
                                   <serial>
                                       <id>2910</id>
                                       <grund> Neu Ausstellung der Lizenz durch Löschzugführer.</grund>
                                   </serial>
                                   <serial>
                                       <id>2932</id>
                                       <grund>Nach Rücksprache mit Antragsteller.</grund>
                                   </serial>
                                   <serial>
                                       <id>2957</id>
                                       <grund>Lizenz wird laut Herrn T. Keller nicht mehr benötigt / verwendet. </grund>
                                   </serial>
                                   <serial>
                                       <id>2962</id>
                                       <grund></grund>
                                   </serial>
                                   <serial>
                                       <id>3069</id>
                                       <grund>Aufgrund der Beendigung der Kooperation ist die Lizenz nicht mehr erforderlich. </grund>
                                   </serial>
                                   <serial>
                                       <id>3083</id>
                                       <grund>Auf eigenen Wunsch.</grund>
                                   </serial>
                                   <serial>
                                       <id>3114</id>
                                       <grund>Keine Kooperation umsetzbar.</grund>
                                   </serial>
                                   <serial>
                                       <id>3149</id>
                                       <grund>Die Zusammenarbeit wurde beendet.</grund>
                                   </serial>
                                   <serial>
                                       <id>3216</id>
                                       <grund>Lizenz wird scheinbar nicht mehr aktiv verwendet.</grund>
                                   </serial>
                                   <serial>
                                       <id>3220</id>
                                       <grund>Aufgrund der neu ausgestellten Lizenz und Ankündigung vom 23.11.2022 ist diese Lizenz gesperrt. Eine neue Lizenz haben wir Ihnen am 23.11.2022 gesendet.</grund>
                                   </serial>
                                   <!--ESV Interschutz 2022-->
                                   <serial>
                                       <id>3251</id>
                                       <grund>Interschutz 2022 ist vorbei.</grund>
                                   </serial>
                                   <serial>
                                       <id>3254</id>
                                       <grund>Produktschlüssel bereits vorhanden.</grund>
                                   </serial>
                                   <!--Dummy Testwehr-->
                                   <serial>
                                       <id>3309</id>
                                       <grund>Test</grund>
                                   </serial>
                                   <serial>
                                       <id>3477</id>
                                       <grund>Doppellizenz, bis zur Klärung gesperrt</grund>
                                   </serial>
                               </serials>

    ''' <summary>
    ''' Names the fields get_key can return. The member order does not follow the positions in the
    ''' record; get_key maps each member to its index explicitly. A new member therefore needs its
    ''' own Case there, otherwise get_key returns an empty string for it.
    ''' </summary>
    Public Enum key
        ''' <summary>
        ''' Positions 0 and 1 joined with a space. It is compared against "Open Beta" to choose the
        ''' offline block check and the Open_Beta ID.
        ''' </summary>
        orga_typname
        ''' <summary>
        ''' Position 1 of the record.
        ''' </summary>
        organame
        ''' <summary>
        ''' Position 0 of the record.
        ''' </summary>
        orgatyp
        ''' <summary>
        ''' Position 2, the value CheckKey validates in freischalten. The demo record holds "Nicht
        ''' vorhanden" here, which fails that check.
        ''' </summary>
        seriennummer
        ''' <summary>
        ''' Position 4; the demo record holds "0" here.
        ''' </summary>
        gewerblich
        ''' <summary>
        ''' Position 3, passed to Funkruf.datenbankPWändern by freischalten and by remove. The demo
        ''' record holds "AB-EL" here.
        ''' </summary>
        datenbankPW
        ''' <summary>
        ''' Position 5, but only when the record has more than six elements. Otherwise get_key
        ''' substitutes "Open_Beta" or "0".
        ''' </summary>
        ID
    End Enum

    ''' <summary>
    ''' Decrypts a Base64 license string with Rijndael, using the RijndaelManaged defaults of
    ''' 128-bit blocks, CBC and PKCS7 padding. The decoded bytes are laid out as a 16-byte IV
    ''' followed by the ciphertext, and the key is the MD5 hash of a fixed password. It returns the
    ''' UTF-8 plaintext, or the literal text "False" on any failure. Callers must therefore inspect
    ''' the returned text; no exception reaches them from here.
    ''' </summary>
    Public Function Serialdecod(ByVal seriennummer As String) As String

        ' Result holder. Both the Try and the Catch assign it, so it always has a value at the
        ' Return.
        Dim Versteck As String
        ' Everything from Base64 decoding through padding removal runs inside this Try. Malformed
        ' Base64, a wrong key and damaged ciphertext all end in the same Catch.
        Try
            'Logik der Entschlüsselung festlegen 
            Dim kryptodienst As New RijndaelManaged()

            ' Nummer der Bytes für den Algorithmus
            Dim Anzahlbyte As Integer = 16


            ' Hash des Passwortes mit MD5 
            Dim hasher As New MD5CryptoServiceProvider()
            ' MD5 yields exactly 16 bytes, which Rijndael accepts as a 128-bit key. Changing the
            ' password text changes the key, and every existing key file can then no longer be
            ' decrypted.
            Dim startschritte As Byte() = hasher.ComputeHash(Encoding.UTF8.GetBytes("<LIZENZDATEI_PASSWORT>"))
            ' Releases the hash object; the key array already computed is not affected.
            hasher.Clear()

            ' Verschlüsselten Text decodieren 
            Dim chiffretext As Byte() = Convert.FromBase64String(seriennummer)

            ' Vorbereitung des Chiffreninputs 
            Dim quelle As New MemoryStream(chiffretext)

            ' Bytes für initiale Bytes einlesen 
            Dim mitgabe As Byte() = New Byte(15) {}
            ' Reading the IV moves the stream to offset 16, so the CryptoStream later built on the
            ' same stream starts at the first ciphertext byte. If these steps were reordered, the
            ' IV bytes would be fed into the decryptor as ciphertext.
            quelle.Read(mitgabe, 0, Anzahlbyte)

            ' Initialisierungsvektor und Key festlegen 
            kryptodienst.IV = mitgabe
            ' IV and Key must both be set before CreateDecryptor is called, because the decryptor
            ' takes them when it is created.
            kryptodienst.Key = startschritte

            ' Chiffre erstellen 
            Dim cryptostream As New CryptoStream(quelle, kryptodienst.CreateDecryptor(), CryptoStreamMode.Read)

            ' Den Klartext einlesen
            Dim klartextbytes As Byte() = New Byte(quelle.Length - Anzahlbyte) {}
            ' The buffer size comes from the upper bound quelle.Length − 16, and in VB that bound
            ' gives one element more than the ciphertext length. For example, 48 decoded bytes
            ' leave 32 bytes of ciphertext and a 33-element buffer. PKCS7 removes at least one
            ' padding byte, so at most 31 plaintext bytes come back. klartextlaenge limits the
            ' text conversion to the bytes actually read.
            Dim klartextlaenge As Integer = cryptostream.Read(klartextbytes, 0, klartextbytes.Length)

            ' Klartextbytes als Text ausgeben
            Versteck = Encoding.UTF8.GetString(klartextbytes, 0, klartextlaenge).ToString
        Catch
            ' The string "False" doubles as the error signal. freischalten appends ",AB-EL" to it,
            ' which gives a record with only two fields.
            Versteck = "False"
        End Try
        ' The same exit serves success and failure, so the caller cannot tell them apart except by
        ' the text.
        Return Versteck

    End Function

    ''' <summary>
    ''' Returns True when the license ID is blocked and leaves the reason in the module field grund.
    ''' When online, and unless the record is Open Beta, the server's answer decides. Otherwise the
    ''' embedded serials list is searched for ID_dec.
    ''' </summary>
    Public Function gesperrte_ID(ByVal ID_dec As String) As Boolean
        ' Refers to the shared embedded document; nothing in this method modifies it.
        Dim sperreIDs As XDocument = serials
        ' Host name joined into the fallback URL that is passed to XML_lesen_Standard.
        Dim LänderurlID As String = "www.lizenzverwaltung.example"

        ' VB's And evaluates both sides, so get_key runs even when Netzwerk.internet returns
        ' False. Both paths therefore need _entschlüsselt to be set. Open Beta records always take
        ' the offline branch, where the list carries an Open_Beta entry.
        If Netzwerk.internet(True) And get_key(key.orga_typname) <> "Open Beta" Then
            ' The Using block disposes the WebClient whether the download finishes or throws.
            Using download As New Net.WebClient()
                ' Decodes the response as UTF-8, so non-ASCII characters in the returned reason
                ' text come through intact.
                download.Encoding = System.Text.Encoding.UTF8
                ' The query carries get_key(key.ID), not ID_dec; freischalten passes that same
                ' value, so the two agree there. The trimmed response becomes grund directly. Any
                ' non-blank text counts as blocked and is shown as the reason, while an empty or
                ' whitespace-only answer means not blocked. A failed download throws out of this
                ' method.
                grund = download.DownloadString(XML_Verarbeitung.XML_lesen_Standard("URL_Sperrliste", "https://" & LänderurlID & "/mitglieder.php?action=gesperrt&id=") & get_key(key.ID) & "").Trim
            End Using
        Else
            ' Scans every entry without stopping at the first match, so when ids are duplicated
            ' the last matching entry sets grund.
            For Each xNodeHard As XElement In sperreIDs.Element("serials").Elements
                ' Plain string equality, sensitive to case and whitespace, so "12" does not match
                ' " 12".
                If xNodeHard.Element("id").Value = ID_dec Then
                    ' Stores the id and the reason joined by a fixed marker. grund is therefore
                    ' non-empty even when the entry's grund element is empty.
                    grund = xNodeHard.Element("id").Value & "`§%$%§´" & xNodeHard.Element("grund").Value
                End If
            Next
        End If

        ' Only emptiness matters here; the text itself is meant for the block form.
        If grund = "" Then
            Return False
        Else
            Return True
        End If
    End Function


    ''' <summary>
    ''' Checks one five-character serial block. Measured in Charset positions, each step from one
    ''' character to the next must have the same size as the first step, either forward or wrapped
    ''' around the 36-character alphabet. For example, "ACEGI" (0, 2, 4, 6, 8) has steps of 2 and
    ''' passes, while "ACEGJ" fails on its last step of 3.
    ''' </summary>
    Public Function CheckBlock(ByVal Block As String) As Boolean
        ' Any other length, including an empty block, falls through to False.
        If Block.Length = 5 Then
            ' The first step sets the size that every later step must match.
            Dim Delta = Charset.IndexOf(Block(1)) - Charset.IndexOf(Block(0))
            ' For a negative difference d, Length − d equals 36 + |d|, and the Mod below reduces
            ' that to |d|. For example, "CA…" gives 0 − 2 = −2, then 38, then 2. The direction of
            ' the step is dropped and only its size counts.
            If Delta < 0 Then Delta = Charset.Length - Delta
            ' Also maps a difference of exactly 36 or -36 back into the range 0 to 35.
            Delta = Delta Mod Charset.Length
            ' Covers the pairs (1,2), (2,3) and (3,4); pair (0,1) already set Delta.
            For i = 1 To 3
                Dim delta2 = Charset.IndexOf(Block(i + 1)) - Charset.IndexOf(Block(i))
                If delta2 < 0 Then delta2 = Charset.Length - delta2
                delta2 = delta2 Mod Charset.Length

                ' Accepts a step equal to Delta or to its complement 36 − Delta. For example, in
                ' "ACA8A" A=0, C=2 and 8=34. Delta is 2 and the steps are 2, 2, 34 and 34; since
                ' 34 = 36 − 2, the block passes. With Delta 0 only repeated characters pass,
                ' because 36 never survives the Mod.
                If delta2 = Delta Then
                ElseIf delta2 = Charset.Length - Delta Then
                Else
                    ' A single mismatching step rejects the whole block.
                    Return False
                End If
            Next
            ' All four steps matched.
            Return True
        End If
        ' Reached for every block whose length is not 5.
        Return False
    End Function

    ''' <summary>
    ''' Splits the serial number at "-" and requires every block to pass CheckBlock; the number of
    ''' blocks is not fixed. For example, "ACEGI-AAAAA" passes, while "ACEGI-" fails because the
    ''' trailing dash leaves an empty block.
    ''' </summary>
    Public Function CheckKey(ByVal Key As String) As Boolean
        ' VB's Split returns one empty element for an empty key rather than an empty array, so an
        ' empty key fails in CheckBlock.
        Dim Blocks() As String = Split(Key, "-")
        ' Walks every block, and the first failure ends the check.
        For i As Integer = 0 To Blocks.Length - 1
            If Not CheckBlock(Blocks(i)) Then
                Return False
            End If
        Next
        ' Reached only when no block failed.
        Return True

    End Function

    ''' <summary>
    ''' Activates the program at start-up. It decodes the key file into _entschlüsselt, checks the
    ''' block list, passes the database password on and finally validates the shape of the serial
    ''' number. It returns True only when CheckKey accepts position 2; a blocked license, demo mode
    ''' and a failed key check all give False.
    ''' </summary>
    Public Function freischalten() As Boolean
        Dim entschlüsselt As String = Nothing
        ' Suppresses the new-key hint below in demo mode, where the ID is always "0".
        Dim Demo As Boolean = False

        ' Without a key file the program runs as a demo.
        If File.Exists(Application.StartupPath & "\Keyfile.key") Then
            ' The read sits before the Try, so a read error propagates to the caller instead of
            ' taking the invalid-license path.
            Dim Begin As String = File.ReadAllText("Keyfile.key")
            Try
                ' The appended ",AB-EL" adds one element. A record with six fields therefore
                ' splits into seven, and get_key returns position 5 as the ID, while a record with
                ' five fields gets ID "0". If decryption fails, the text becomes "False,AB-EL".
                entschlüsselt = Seriennummer.Serialdecod(Begin) & ",AB-EL"
                ' Stored before the block check because gesperrte_ID and get_key read the module
                ' field, not this local variable.
                _entschlüsselt = entschlüsselt

                ' For an Open Beta record with fewer than seven elements, get_key yields
                ' "Open_Beta", which the embedded list blocks.
                If gesperrte_ID(get_key(key.ID)) Then
                    ' Hands over the grund filled by gesperrte_ID: the server's text when online,
                    ' or the id, marker and reason when offline.
                    Dim sperre As New gesperrteSRN(grund)
                    sperre.Show()
                    ' Leaves early and skips the database password step and the key check;
                    ' _entschlüsselt still holds the decoded record.
                    Return False
                End If
            Catch
                ' Serialdecod reports its own failures as "False" instead of throwing. This Catch
                ' is therefore reached by exceptions from gesperrte_ID, such as a failed download,
                ' or from the block form.
                Prog_Sperren("ungültig")
            End Try
        Else
            ' Prog_Sperren shows the demo message, switches Funkruf to demo state and sets
            ' _entschlüsselt to the demo record.
            Seriennummer.Prog_Sperren("Demo")
            ' Copies the demo record into the local variable, so the write-back below keeps it
            ' instead of setting the field to Nothing.
            entschlüsselt = _entschlüsselt
            Demo = True
        End If
        ' On the key-file path this repeats the earlier store with the same text.
        Seriennummer._entschlüsselt = entschlüsselt

        ' Passes position 3 of the record. In demo mode that field is "AB-EL", the same as the
        ' third argument.
        Funkruf.datenbankPWändern(get_key(key.datenbankPW), False, "AB-EL")
        ' ID "0" means the record had too few fields to carry an ID and is not Open Beta, for
        ' example five fields plus the appended ",AB-EL". Licensed users with such a record are
        ' told to request a new key.
        If get_key(key.ID).ToString = "0" And Demo = False Then
            Dim Hinweis As String = "Bitte wenden Sie sich an den Support. " & vbNewLine &
                                    "Sie benötigen ein neuen Produktschlüssel" & vbNewLine &
                                    "E-Mail: Support@lizenzverwaltung.example"
            MsgBox(Hinweis)
        End If

        Dim Name() As String = entschlüsselt.Split(",")
        ' Validates position 2, the serial number. If it fails, execution reaches End Function
        ' without a Return, which yields False, the Boolean default.
        If CheckKey(get_key(key.seriennummer)) Then
            Return True
        Else
        End If
    End Function

    ''' <summary>
    ''' Switches the program to demo mode and replaces the license record with a fixed demo record.
    ''' grund selects the message: "Demo" and "ungültig" each show one, and any other value, such as
    ''' the empty string from remove, shows none. The parameter hides the module field of the same
    ''' name.
    ''' </summary>
    Public Sub Prog_Sperren(ByVal grund As String)
        Select Case grund

            Case "Demo"
                MsgBox("Unlizensierte Demoversion")
            Case "ungültig"
                MsgBox("Fehler beim Entschlüsseln der Lizenzdatei" & vbNewLine &
                       "Lizenzdatei neu einlesen")
        End Select

        ' Puts Funkruf into demo state: the flag, the window title, a hint label inviting a key
        ' request, a hidden menu item and the login entry relabelled for activation.
        Funkruf.Demo = True
        Funkruf.Text = "Einsatzstellenverwaltung DEMO"
        Funkruf.HinweisAngemeldet.Visible = True
        Funkruf.HinweisAngemeldet.Text = "Produktkey kostenlos anfordern"
        Funkruf.EinsatzdatenÄndernToolStripMenuItem1.Visible = False
        Funkruf.AnmeldenToolStripMenuItem.Text = "Produkt freischalten"
        ' The demo record has six fields. get_key therefore gives ID "0", because the record has
        ' no more than six elements and "Unlizensierte Demoversion" is not "Open Beta". It also
        ' gives database password "AB-EL" and serial number "Nicht vorhanden", which CheckKey
        ' rejects.
        _entschlüsselt = "Unlizensierte,Demoversion,Nicht vorhanden,AB-EL,0,AB-EL"
    End Sub

    ''' <summary>
    ''' Deletes the license after a confirmation and a Konfigurator login, and optionally resets the
    ''' stored passwords. It then calls datenbankPWändern, logs out and switches to demo mode.
    ''' </summary>
    Public Sub remove()
        Dim antwort As DialogResult
        ' The default button is Button2, so pressing Enter answers No.
        antwort = MessageBox.Show("Wollen Sie die Lizenz wirklich löschen?" & vbNewLine &
                                 "Dieser Vorgang kann nicht rückgängig gemacht werden.",
                                 "Lizenz löschen?",
                                 MessageBoxButtons.YesNo,
                                 MessageBoxIcon.Error,
                                 MessageBoxDefaultButton.Button2)

        If antwort = Windows.Forms.DialogResult.Yes Then
            ' Anmelden is shown modally. Only a Result of "False" stops the removal; any other
            ' value continues.
            Dim pass As New Anmelden("Konfigurator", 0)
            pass.ShowDialog()
            ' Compared as text, so the dialog reports its outcome through this string value.
            If pass.Result = "False" Then
                MessageBox.Show("Lizenz löschen nicht möglich!")
                Exit Sub
            End If
            ' The key file is deleted before the Try, so an error while deleting is not logged by
            ' the Catch below.
            If File.Exists("Keyfile.key") Then
                File.Delete("Keyfile.key")
            End If

            Try

                Dim kennwortsscjh As DialogResult
                ' The license is removed whichever answer is given here.
                kennwortsscjh = MessageBox.Show("Möchten Sie die Kennwörter für ""Konfigurator"" & ""Einsatzleitung"" auf die Standardkennwörter zurücksetzen ?",
                                                " Kennwörter zurücksetzen ?",
                                                MessageBoxButtons.YesNo,
                                                MessageBoxIcon.Question)

                ' Writes fixed default values for both role passwords through XML_Speichern.
                If kennwortsscjh = Windows.Forms.DialogResult.Yes Then
                    XML_Verarbeitung.XML_Speichern("EinsatzleitungPW", "Einsatzleitung".ToString)
                    XML_Verarbeitung.XML_Speichern("KonfigurationPW", "Konfigurator".ToString)
                Else

                End If

                ' Must run before Prog_Sperren, which replaces _entschlüsselt. At this point
                ' get_key still returns the removed license's password from position 3.
                Funkruf.datenbankPWändern(Nothing, True, get_key(key.datenbankPW))
                MsgBox("Seriennummer erfolgreich entfernt", 0)
                ' Logs out before the demo switch.
                Funkruf.abmelden()
                ' An empty reason means no message box, only the demo state and the demo record.
                Prog_Sperren("")
                Exit Sub
            Catch ex As Exception
                ' Logs the message together with the method name obtained by reflection and a
                ' fixed context text.
                Fehlerlog(ex.Message, System.Reflection.MethodBase.GetCurrentMethod().Name, "Seriennummer entfernen")
                ' The error box appears only in debug mode, and line breaks are stripped from the
                ' message.
                If Funkruf.debug = True Then MsgBox("Fehler: """ & ex.Message.Replace(vbNewLine, "") &
                                                                    """ in """ & System.Reflection.MethodBase.GetCurrentMethod().Name & """")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns one field of the decoded record by position. The record is split at every comma on
    ''' each call, so a field that contains a comma would shift all the positions after it.
    ''' </summary>
    Public Function get_key(ByVal _key As key) As String
        ' Needs _entschlüsselt to be set; a Nothing value throws here.
        Dim Name() As String = _entschlüsselt.Split(",")
        Select Case _key
            Case key.orga_typname
                ' In the demo record this gives "Unlizensierte" & " " & "Demoversion".
                Return Name(0) & " " & Name(1)

            Case key.orgatyp
                Return Name(0)

            Case key.organame
                Return Name(1)

            Case key.seriennummer
                Return Name(2)

            Case key.datenbankPW
                Return Name(3)

            Case key.gewerblich
                Return Name(4)

            Case key.ID
                ' Requires more than six elements, although position 5 already exists with six.
                ' For licensed records the appended ",AB-EL" supplies the seventh element, while
                ' the six-element demo record falls to the Else branch.
                If Name.Length > 6 Then
                    Return Name(5)
                Else
                    ' The recursive call reads only positions 0 and 1. A two-element record such
                    ' as "False,AB-EL" therefore gets "False AB-EL" here and ends with "0" without
                    ' an index error.
                    If get_key(key.orga_typname) = "Open Beta" Then
                        Return "Open_Beta"
                    End If
                    ' "0" marks a record without an ID; outside demo mode freischalten shows the
                    ' new-key hint for it.
                    Return "0"
                End If
        End Select
        ' Reached only for a value outside the enum cases.
        Return ""
    End Function

End Module
