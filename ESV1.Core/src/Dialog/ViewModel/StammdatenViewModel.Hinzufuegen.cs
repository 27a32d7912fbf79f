namespace ESV1.Core.Dialog.ViewModel
{
    public partial class StammdatenViewModel
    {
        // Null means the dialog was cancelled; only a confirmed entry is added to its list.

        private void OpenAddWacheWindow()
        {
            var wache = _windowController.ShowWacheWindow(false, null);
            if (wache != null)
                Wachen.Add(wache);
        }

        private void OpenAddFahrzeugWindow()
        {
            var fahrzeug = _windowController.ShowFahrzeugWindow(false, null);
            if (fahrzeug != null)
                Fahrzeuge.Add(fahrzeug);
        }

        private void OpenAddKontaktWindow()
        {
            var kontakt = _windowController.ShowKontaktWindow(false, null);
            if (kontakt != null)
                Kontakte.Add(kontakt);
        }
    }
}
