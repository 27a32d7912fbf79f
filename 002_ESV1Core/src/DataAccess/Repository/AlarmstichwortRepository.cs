namespace ESV1.Core.DataAccess.Repository
{
    using ESV1.Core.DataAccess.Repository.Contract;

    public partial class AlarmstichwortRepository : IAlarmstichwortRepository
    {
    }
}
