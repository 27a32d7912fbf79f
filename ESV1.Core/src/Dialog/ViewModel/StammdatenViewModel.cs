/*
 * Holds the master data of the dialog, which is vehicles, stations, organisations and contacts, as
 * observable collections, and exposes commands that open the matching add windows through a window
 * controller. Each collection property raises a change notification when its instance is replaced,
 * while additions to an existing collection are reported by the collection itself. The constructor
 * fills every collection with an empty instance and wires each command to its handler. An
 * organisation returned by the add window is appended to Organisationen.
 */
namespace ESV1.Core.Dialog.ViewModel
{
    using System.Collections.ObjectModel;
    using ESV1.Core.Controller;
    using ESV1.Core.Controller.Contract;
    using ESV1.Core.Model;
    using ESV1.Core.MVVM;

    public partial class StammdatenViewModel : BaseDialogViewModel
    {
        #region Controller

        /// <summary>
        /// WindowController wird zum Durchreichen der einzelnen Fenster-Schließungs/Öffnungs-Ereignisse(Events) verwendet.
        /// </summary>
        private readonly IWindowController _windowController;
        #endregion
        
        #region Property
        
        ObservableCollection<Fahrzeug> _fahrzeuge;
        
        /// <summary>
        /// The setter notifies even when the same collection is assigned again, since there is no
        /// equality check.
        /// </summary>
        public ObservableCollection<Fahrzeug> Fahrzeuge
            { get => _fahrzeuge; set
            {
                _fahrzeuge = value;
                OnPropertyChanged(nameof(Fahrzeuge));
            } }

        ObservableCollection<Wache> _wachen;
        public ObservableCollection<Wache> Wachen
        {
            get => _wachen; set
            {
                _wachen = value;
                OnPropertyChanged(nameof(Wachen));
            }
        }

        ObservableCollection<Organisation> _organisationen;
        public ObservableCollection<Organisation> Organisationen
        {
            get => _organisationen; set
            {
                _organisationen = value;
                OnPropertyChanged(nameof(Organisationen));
            }
        }

        ObservableCollection<Kontakt> _kontakte;
        public ObservableCollection<Kontakt> Kontakte
        {
            get => _kontakte; set
            {
                _kontakte = value;
                OnPropertyChanged(nameof(Kontakte));
            }
        }

        #endregion
        
        #region Commands
        public RelayCommand OpenAddOrganisationWindowCommand { get; set; }
        public RelayCommand OpenAddWacheWindowCommand { get; set; }
        public RelayCommand OpenAddFahrzeugWindowCommand { get; set; }
        public RelayCommand OpenAddKontaktWindowCommand { get; set; }

        #endregion
        
        /// <summary>
        /// A WindowController is created directly here instead of being injected.
        /// </summary>
        public StammdatenViewModel(string title) : base(title)
        {
            _windowController = new WindowController();
            // The collections are created before the commands are wired because the organisation
            // handler calls Add on Organisationen without a null check, so it relies on this
            // instance.
            Organisationen= new ObservableCollection<Organisation>();
            Wachen = new ObservableCollection<Wache>();
            Fahrzeuge = new ObservableCollection<Fahrzeug>();
            Kontakte = new ObservableCollection<Kontakt>();
            // The Wache, Fahrzeug and Kontakt handlers are in StammdatenViewModel.Hinzufuegen.cs.
            OpenAddOrganisationWindowCommand = new RelayCommand(OpenAddOrganisationWindow);
            OpenAddWacheWindowCommand = new RelayCommand(OpenAddWacheWindow);
            OpenAddFahrzeugWindowCommand = new RelayCommand(OpenAddFahrzeugWindow);
            OpenAddKontaktWindowCommand = new RelayCommand(OpenAddKontaktWindow);
        }

        /// <summary>
        /// This runs through OpenAddOrganisationWindowCommand, and the dialog result decides
        /// whether the list changes at all.
        /// </summary>
        private void OpenAddOrganisationWindow()
        {
            // Null means the dialog was cancelled; only a confirmed organisation is added to the
            // list.
            var ttt = _windowController.ShowOrganisationWindow(false,null);
            if (ttt != null)
            {
                // The returned object is appended as is, with no check for an entry that already
                // has the same Id.
                Organisationen.Add(ttt);
            }
        }
    }
}
