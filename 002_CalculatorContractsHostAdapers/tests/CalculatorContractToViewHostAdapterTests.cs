/*
 * Checks the host adapter against a fake contract that logs each call and returns fixed values.
 * One test expects construction to take one lifetime token and each operation to forward its
 * operands and return the contract's result; the other expects a contract exception to reach the
 * caller as the same object.
 */
using System;
using System.Collections.Generic;
using CalculatorContracts;
using CalculatorContractsHAV;
using CalculatorContractsHostAdapers;
using Xunit;

namespace CalculatorContractsHostAdapers.Tests {
public class CalculatorContractToViewHostAdapterTests
{
    /// <summary>
    /// Records each call and answers with a result that no arithmetic on the operands gives.
    /// </summary>
    private class RecordingContract : ICalculatorContract
    {
        /// <summary>
        /// Entries are appended in call order, so a test can compare the whole sequence.
        /// </summary>
        public readonly List<string> Calls = new List<string>();
        public int TokensAcquired;
        /// <summary>
        /// When set, Divide logs the call first and then throws this instance.
        /// </summary>
        public Exception DivideThrows;

        public double Add(double a, double b) { Calls.Add("Add " + a + " " + b); return 101; }
        public double Subtract(double a, double b) { Calls.Add("Subtract " + a + " " + b); return 102; }
        public double Multiply(double a, double b) { Calls.Add("Multiply " + a + " " + b); return 103; }
        public double Divide(double a, double b)
        {
            Calls.Add("Divide " + a + " " + b);
            if (DivideThrows != null) throw DivideThrows;
            return 104;
        }
        public int AcquireLifetimeToken() { return ++TokensAcquired; }
        public void RevokeLifetimeToken(int token) { }
    }

    [Fact]
    public void OperationsForwardTheirOperandsAndReturnTheContractsResults()
    {
        var contract = new RecordingContract();
        Calculator calculator = new CalculatorContractToViewHostAdapter(contract);

        // The token is expected from the constructor alone, before any operation runs.
        Assert.Equal(1, contract.TokensAcquired);
        // No arithmetic on these operands gives 101 to 104, so equality shows forwarding rather
        // than recomputation; Divide(7, 0) returns 104 without throwing.
        Assert.Equal(new double[] { 101, 102, 103, 104 },
            new[] { calculator.Add(6, 3), calculator.Subtract(5, 2), calculator.Multiply(4, 1), calculator.Divide(7, 0) });
        Assert.Equal(new[] { "Add 6 3", "Subtract 5 2", "Multiply 4 1", "Divide 7 0" }, contract.Calls);
    }

    [Fact]
    public void AnExceptionFromTheContractReachesTheCallerUnchanged()
    {
        var thrown = new DivideByZeroException();
        Calculator calculator = new CalculatorContractToViewHostAdapter(new RecordingContract { DivideThrows = thrown });

        // Assert.Same needs the identical instance, so wrapping the exception or throwing a new
        // one fails.
        Assert.Same(thrown, Assert.Throws<DivideByZeroException>(() => calculator.Divide(1, 0)));
    }
}
}
