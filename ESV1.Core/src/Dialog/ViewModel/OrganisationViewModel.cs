/*
 * View model for an organisation dialog: it exposes a bindable Organisation and two commands that
 * raise events for the hosting view rather than closing anything itself. Ok first gives an
 * organisation without an Id a new Id and a category, then raises OkDialogResultRequest; Abort
 * only raises AbortDialogResultRequest.
 */
namespace ESV1.Core.Dialog.ViewModel;

using System;
using Core.MVVM;
using Core.Model;
using System.Windows;

public class OrganisationViewModel : BaseDialogViewModel
{
    public event EventHandler AbortDialogResultRequest;
    public event EventHandler OkDialogResultRequest;
    
    private Organisation _organisation;
    /// <summary>
    /// The setter raises PropertyChanged, so bindings follow when the whole organisation object is
    /// replaced.
    /// </summary>
    public Organisation Organisation
    {
        get => _organisation;
        set
        {
            _organisation = value;
            OnPropertyChanged(nameof(Organisation));
        }
        
    }



    public RelayCommand OkCommand { get; set; }
    public RelayCommand AbortCommand { get; set; }

    public OrganisationViewModel(string title) : base(title)
    {
        OkCommand = new RelayCommand(Ok);
        AbortCommand = new RelayCommand(Abort);
        Organisation = new Organisation();
    }
    
    private void Ok()
    {
        // Id and the category are assigned only on confirm, and only for an organisation that has
        // no Id yet, so an edited organisation keeps its identity.
        if (Organisation.Id == default)
        {
            Organisation.Id = Guid.NewGuid();
            // Each confirmed new organisation gets its own Kategorie instance with a fresh Guid,
            // named "Zivilschutz" under Oberkategorie.Organisation.
            Organisation.Kategorie = new Kategorie() { Id = Guid.NewGuid(), Name = "Zivilschutz", Oberkategorie = Core.Enum.Oberkategorie.Organisation };
        }
       OkDialogResultRequest.Invoke(this, new EventArgs());
    }

    private void Abort()
    {
        AbortDialogResultRequest.Invoke(this, new EventArgs());
    }

   
}
