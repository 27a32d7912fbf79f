/*
 * Keeps alarm keywords in an in-memory list owned by this instance. Update and delete look an
 * entry up by Id and return null when none matches, while add always stores a new entry under a
 * fresh Guid.
 */
namespace ESV1.Core.DataAccess.Repository
{
    using System;
    using System.Collections.Generic;
    using System.Linq;
    using ESV1.Core.DataAccess.Repository.Contract;
    using ESV1.Core.Model;

    public partial class AlarmstichwortRepository : IAlarmstichwortRepository
    {
        private readonly List<Alarmstichwort> _alarmstichworte = new();

        /// <summary>
        /// ToList returns a copy of the list, but its elements are the stored objects themselves.
        /// </summary>
        public IEnumerable<Alarmstichwort> Alarmstichworte() => _alarmstichworte.ToList();

        public Alarmstichwort UpdateAlarmstichwort(Alarmstichwort alarm)
        {
            var vorhanden = _alarmstichworte.FirstOrDefault(a => a.Id == alarm.Id);
            if (vorhanden == null)
                return null;
            // The stored object is changed in place and returned, not the argument.
            vorhanden.Stichwort = alarm.Stichwort;
            vorhanden.Beschreibung = alarm.Beschreibung;
            return vorhanden;
        }

        public Alarmstichwort DeleteAlarmstichwort(Guid id)
        {
            var vorhanden = _alarmstichworte.FirstOrDefault(a => a.Id == id);
            if (vorhanden != null)
                _alarmstichworte.Remove(vorhanden);
            return vorhanden;
        }

        public Alarmstichwort AddAlarmstichwort(string alarmName, string beschreibung)
        {
            var neu = new Alarmstichwort { Id = Guid.NewGuid(), Stichwort = alarmName, Beschreibung = beschreibung };
            _alarmstichworte.Add(neu);
            return neu;
        }
    }
}
