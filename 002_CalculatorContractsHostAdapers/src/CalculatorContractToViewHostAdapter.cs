using CalculatorContractsHAV;
using CalculatorContracts;
using System.AddIn.Pipeline;

namespace CalculatorContractsHostAdapers {
/// <summary>
/// The CalculatorContractToViewHostAdapter allows you to use an ICalculatorContract
/// via a Calculator.
/// The Adapter translates each call from the target AppDomain (Calculator)
/// to the source AppDomain (ICalculatorContract). It also provides pointers
/// so that you can get back to the ICalculatorContract
/// and its LifetimeToken.
/// 
/// This adapter is specific to Calculators only, because it must inherit
/// the appropriate target type (Calculators)
/// </summary>
public partial class CalculatorContractToViewHostAdapter : CalculatorContractsHAV.Calculator
{
    private readonly ICalculatorContract _contract;
    private readonly LifetimeTokenHandle _handle;

    /// <summary>
    /// The contract is stored unchanged, so GetSourceContract later returns the same instance
    /// rather than wrapping it again.
    /// </summary>
    public CalculatorContractToViewHostAdapter(ICalculatorContract contract)
    {
        _contract = contract;
        // Holding a LifetimeTokenHandle on the contract keeps the add-in from being released while
        // this adapter is reachable; without it the contract could be collected across the
        // boundary mid-use.
        _handle = new LifetimeTokenHandle(contract);
    }
    
    /// <summary>
    /// Each operation forwards its operands straight to the contract, so results and any
    /// exceptions, including for division by zero, come from the add-in.
    /// </summary>
    public override double Add(double a, double b)
    {
        return _contract.Add(a, b);
    }
    public override double Subtract(double a, double b)
    {
        return _contract.Subtract(a, b);
    }
    public override double Multiply(double a, double b)
    {
        return _contract.Multiply(a, b);
    }
    public override double Divide(double a, double b)
    {
        return _contract.Divide(a, b);
    }
    
    /// <summary>
    /// Gets the ICalculatorContract the Adapter was built on. 
    /// Note that this is fundamentally different than the
    /// standard adapters. This allows you to get back to
    /// the ICalculatorContract -- unlike the standard adapters,
    /// in which the ICalculator points to the target type.
    /// (When a target becomes a source and passes back over
    /// the application domain boundary, it becomes an ICalculatorContract.)
    /// 
    /// The asymmetry in the adapter definition highlights some
    /// of the non-symmetries between the Host and View sides of
    /// the application.
    /// </summary>
    internal ICalculatorContract GetSourceContract()
    {
        return _contract;
    }
}
}
