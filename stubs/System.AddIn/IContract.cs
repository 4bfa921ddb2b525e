// Stands in for .NET Framework's System.AddIn, which Mono lacks: only the members that
// LifetimeTokenHandle calls.
namespace System.AddIn.Contract {
/// <summary>
/// The base of every contract that crosses the add-in boundary. The add-in stays alive while
/// any lifetime token that it handed out is unrevoked.
/// </summary>
public interface IContract
{
    int AcquireLifetimeToken();
    void RevokeLifetimeToken(int token);
}
}
