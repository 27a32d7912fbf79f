namespace ESV1.Core.Dialog.ViewModel;

using System;
using Core.MVVM;
using Core.Model;

/// <summary>
/// Collects a new entity and asks the owning window, through events, to close with OK or Abort
/// (the pattern of OrganisationViewModel, for Wache, Fahrzeug and Kontakt).
/// </summary>
public abstract class EntityViewModel<T> : BaseDialogViewModel where T : class, new()
{
    public event EventHandler AbortDialogResultRequest;
    public event EventHandler OkDialogResultRequest;

    private T _entity;
    public T Entity
    {
        get => _entity;
        set
        {
            _entity = value;
            OnPropertyChanged(nameof(Entity));
        }
    }

    public RelayCommand OkCommand { get; set; }
    public RelayCommand AbortCommand { get; set; }

    protected EntityViewModel(string title) : base(title)
    {
        OkCommand = new RelayCommand(Ok);
        AbortCommand = new RelayCommand(Abort);
        Entity = new T();
    }

    /// <summary>Gives a new entity its Id on confirm; an edited entity keeps its own.</summary>
    protected abstract void NeueId();

    private void Ok()
    {
        NeueId();
        OkDialogResultRequest?.Invoke(this, EventArgs.Empty);
    }

    private void Abort()
    {
        AbortDialogResultRequest?.Invoke(this, EventArgs.Empty);
    }
}

public class WacheViewModel : EntityViewModel<Wache>
{
    public WacheViewModel(string title) : base(title) { }
    protected override void NeueId() => Entity.Id = Entity.Id == Guid.Empty ? Guid.NewGuid() : Entity.Id;
}

public class FahrzeugViewModel : EntityViewModel<Fahrzeug>
{
    public FahrzeugViewModel(string title) : base(title) { }
    protected override void NeueId() => Entity.Id = Entity.Id == Guid.Empty ? Guid.NewGuid() : Entity.Id;
}

public class KontaktViewModel : EntityViewModel<Kontakt>
{
    public KontaktViewModel(string title) : base(title) { }
    protected override void NeueId() => Entity.Id = Entity.Id == Guid.Empty ? Guid.NewGuid() : Entity.Id;
}
