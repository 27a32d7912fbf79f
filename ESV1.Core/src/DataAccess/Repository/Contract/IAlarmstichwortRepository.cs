/*
 * Declares the data access contract for Alarmstichwort records: read all, update one, delete by
 * Guid, and create one from a name and a description, with the changing methods each returning an
 * Alarmstichwort.
 */
namespace ESV1.Core.DataAccess.Repository.Contract
{
    using System.Collections.Generic;
    using ESV1.Core.Model;
    using System;
    using System.Runtime.CompilerServices;

    public interface IAlarmstichwortRepository
    {
        /// <summary>
        /// Alarmstichworte
        /// </summary>
        IEnumerable<Alarmstichwort> Alarmstichworte();

        /// <summary>
        /// Update des einzelnen Alarmstichwortes
        /// </summary>
        Alarmstichwort UpdateAlarmstichwort(Alarmstichwort alarm);
        
        Alarmstichwort DeleteAlarmstichwort(Guid id);
        
        Alarmstichwort AddAlarmstichwort(string alarmName, string beschreibung);
    }
}
