namespace ESV1.Core.Tests;

using System;
using System.Collections.Generic;
using ESV1.Core.Dialog.ViewModel;
using ESV1.Core.Enum;
using Xunit;

/// <summary>
/// IFC-18, the master-data window: Verwaltung›Stammdatenverwaltung calls
/// WindowController.ShowStammdatenWindow, which puts a StammdatenViewModel into the dialog's
/// BaseDialogViewModel and shows the WPF dialog; its buttons run the view model's commands, which
/// open an entry dialog through the WindowController and add the entity returned on OK. WPF does
/// not run under Mono, so these tests take the view models as the windows bind them.
/// </summary>
public class StammdatenTests
{
    /// <summary>
    /// IFC-18: the dialog shows the view model put into CurrentViewModel (the binding hears of it);
    /// the organisation entry's OK gives the organisation a new ID and the category "Zivilschutz"
    /// (a second OK keeps them) and asks the window to close with OK; Abort asks it to close with Abort.
    /// </summary>
    [Fact]
    public void Organisation_anlegen_und_abbrechen()
    {
        var dialog = new BaseDialogViewModel("Stammdatenverwaltung");
        var geändert = new List<string>();
        dialog.PropertyChanged += (s, e) => geändert.Add(e.PropertyName);
        var stammdaten = new StammdatenViewModel("Stammdatenverwaltung");
        dialog.CurrentViewModel = stammdaten;
        Assert.Equal(new[] { "CurrentViewModel" }, geändert);

        var eingabe = new OrganisationViewModel("Organisation anlegen");
        var antworten = new List<string>();
        eingabe.OkDialogResultRequest += (s, e) => antworten.Add("OK");
        eingabe.AbortDialogResultRequest += (s, e) => antworten.Add("Abbruch");
        eingabe.Organisation.Name = "Freiwillige Feuerwehr Musterstadt";
        eingabe.OkCommand.Execute(null);
        var erste = eingabe.Organisation.Id;
        Assert.NotEqual(Guid.Empty, erste);
        Assert.Equal("Zivilschutz", eingabe.Organisation.Kategorie.Name);
        Assert.Equal(Oberkategorie.Organisation, eingabe.Organisation.Kategorie.Oberkategorie);
        eingabe.OkCommand.Execute(null);
        Assert.Equal(erste, eingabe.Organisation.Id);
        eingabe.AbortCommand.Execute(null);
        Assert.Equal(new[] { "OK", "OK", "Abbruch" }, antworten);
    }

    /// <summary>
    /// IFC-18: the entry dialogs of a station, a vehicle and a contact (the pattern of the
    /// organisation's) give their entity a new ID on OK only and ask the window to close.
    /// </summary>
    [Fact]
    public void Wache_Fahrzeug_Kontakt_anlegen()
    {
        var antworten = new List<string>();
        var wache = new WacheViewModel("Wache anlegen");
        var fahrzeug = new FahrzeugViewModel("Fahrzeug anlegen");
        var kontakt = new KontaktViewModel("Kontakt anlegen");
        void Melden<T>(EntityViewModel<T> v) where T : class, new()
        {
            v.OkDialogResultRequest += (s, e) => antworten.Add(v.Title + ": OK");
            v.AbortDialogResultRequest += (s, e) => antworten.Add(v.Title + ": Abbruch");
        }
        Melden(wache);
        Melden(fahrzeug);
        Melden(kontakt);
        wache.Entity.Name = "Wache Nord";
        wache.AbortCommand.Execute(null);
        Assert.Equal(Guid.Empty, wache.Entity.Id);
        wache.OkCommand.Execute(null);
        fahrzeug.OkCommand.Execute(null);
        kontakt.OkCommand.Execute(null);
        Assert.NotEqual(Guid.Empty, wache.Entity.Id);
        Assert.NotEqual(fahrzeug.Entity.Id, kontakt.Entity.Id);
        Assert.Equal(new[] { "Wache anlegen: Abbruch", "Wache anlegen: OK", "Fahrzeug anlegen: OK", "Kontakt anlegen: OK" }, antworten);
    }
}
