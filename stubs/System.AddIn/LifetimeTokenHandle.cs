// Stands in for .NET Framework's System.AddIn, which Mono lacks.
using System.AddIn.Contract;

namespace System.AddIn.Pipeline {
/// <summary>
/// Holds a lifetime token on a contract from construction until it is finalized, so the
/// contract's add-in stays alive while the handle is reachable.
/// </summary>
public class LifetimeTokenHandle
{
    private readonly IContract _contract;
    private readonly int _token;

    public LifetimeTokenHandle(IContract contract)
    {
        _contract = contract;
        _token = contract.AcquireLifetimeToken();
    }

    ~LifetimeTokenHandle()
    {
        _contract.RevokeLifetimeToken(_token);
    }
}
}
