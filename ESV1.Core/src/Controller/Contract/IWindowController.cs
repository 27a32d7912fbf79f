namespace ESV1.Core.Controller.Contract
{
    using ESV1.Core.Model;

    //Controller für Handling von Windowysteminteraktionen
    interface IWindowController
    {
        /// <summary>
        /// Each method returns the edited entity once its dialog closes, or null when the dialog
        /// was cancelled, as the caller shows; edit mode expects the entity to edit.
        /// </summary>
        Organisation ShowOrganisationWindow(bool isEditMode = false, Organisation organisation = null);
        Fahrzeug ShowFahrzeugWindow(bool isEditMode = false, Fahrzeug organisation = null);
        Kontakt ShowKontaktWindow(bool isEditMode = false, Kontakt organisation = null);
        Wache ShowWacheWindow(bool isEditMode = false, Wache organisation = null);
        void ShowStammdatenWindow();
    }
}
