' Builds a plain-text report of one network adapter's TCP/IP settings from the WMI class
' Win32_NetworkAdapterConfiguration. AdapterInfo walks every instance of that class and keeps only
' the IP-enabled ones whose caption, minus its first 11 characters, equals the requested name. For
' each match it appends labelled values one property at a time, with each read in its own Try so a
' missing or empty value drops only that line. Array properties are joined with separators, blank
' lines group related settings, and a rule line ends each adapter's block. Nothing is shared
' between calls; the text is built in a local string and returned.
Imports System.Management

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

#Region " AdapterInfo (String)  "


    '--------------------------------------------------------------------------
    ' Name        : AdapterInfo
    '
    ' Returns     : System.String        List of Properties and their values
    ' 
    ' Added   20.04.2008
    ' 
    '--------------------------------------------------------------------------
    Public Function AdapterInfo(ByVal Adapter As String) As String

        Dim mc As ManagementClass
        Dim mc_info As ManagementObjectCollection
        Dim mc_instance As ManagementObject
        ' Starts empty rather than Nothing, so a call that matches no adapter returns an empty
        ' string that callers can display or test for length without a null check.
        Dim adapter_info As String = String.Empty
        Dim caption As String

        ' Only a class name is given, so the default WMI scope applies, which is the root\cimv2
        ' namespace on the local machine.
        mc = New ManagementClass("Win32_NetworkAdapterConfiguration")
        ' Any WMI failure while fetching or enumerating instances is not caught anywhere in this
        ' function and goes to the caller, unlike the per-property reads below.
        mc_info = mc.GetInstances()

        For Each mc_instance In mc_info
            ' The value comes back as Object and is compared late-bound with True. Adapters
            ' without TCP/IP enabled are skipped entirely, so their captions are never trimmed or
            ' compared.
            If mc_instance("IPEnabled") = True Then
                ' The first 11 characters of Caption are dropped before comparing. For example, a
                ' caption "[00000007] Net Card" keeps "Net Card". A caption shorter than 11
                ' characters makes Substring throw here, outside any Try, which ends the whole
                ' call.
                caption = mc_instance("Caption").ToString.Substring(11)
                ' Every instance is tested, so if two IP-enabled adapters trim to the same name,
                ' both blocks are appended one after the other in enumeration order.
                If caption = Adapter Then

                    ' The full right-hand side is evaluated before the assignment. If the property
                    ' is absent or its value is Nothing, ToString throws, nothing is appended, and
                    ' the report simply lacks that line while the text built so far stays intact.
                    Try
                        adapter_info = adapter_info & "Description:" & vbTab & vbTab & vbTab & mc_instance("Description").ToString() & vbNewLine
                    Catch ex As Exception
                    End Try

                    Try
                        adapter_info = adapter_info & "MAC Address:" & vbTab & vbTab & vbTab & mc_instance("MACAddress").ToString() & vbNewLine
                    Catch ex As Exception
                    End Try

                    ' Blank line that separates the identifying lines (description, MAC) from the
                    ' settings that follow.
                    adapter_info = adapter_info & vbNewLine


                    ' This value and the next are appended without a label, so the report shows
                    ' only the bare value on each of these two lines.
                    Try
                        adapter_info = adapter_info & mc_instance("ArpAlwaysSourceRoute").ToString() & vbNewLine
                    Catch ex As Exception
                    End Try

                    Try
                        adapter_info = adapter_info & mc_instance("ArpUseEtherSNAP").ToString() & vbNewLine
                    Catch ex As Exception
                    End Try

                    Try
                        ' The full Caption is printed here, including the 11-character prefix that
                        ' was stripped for matching.
                        adapter_info = adapter_info & "Caption:" & vbTab & vbTab & vbTab & vbTab & mc_instance("Caption").ToString() & vbNewLine
                    Catch ex As Exception
                    End Try

                    Try
                        adapter_info = adapter_info & "Database Path:" & vbTab & vbTab & vbTab & mc_instance("DatabasePath").ToString() & vbNewLine
                    Catch ex As Exception
                    End Try

                    Try
                        adapter_info = adapter_info & "Dead GW det. Enabled:" & vbTab & vbTab & vbTab & mc_instance("DeadGWDetectEnabled").ToString() & vbNewLine
                    Catch ex As Exception
                    End Try

                    Try
                        adapter_info = adapter_info & "Default IP Gateway:" & vbTab & vbTab & vbTab & Join(mc_instance("DefaultIPGateway"), " - ").ToString & vbNewLine
                    Catch ex As Exception
                    End Try

                    Try
                        adapter_info = adapter_info & "Default TOS:" & vbTab & vbTab & vbTab & mc_instance("DefaultTOS").ToString() & vbNewLine
                    Catch ex As Exception
                    End Try

                    Try
                        adapter_info = adapter_info & "Default TTL:" & vbTab & vbTab & mc_instance("DefaultTTL").ToString() & vbNewLine
                    Catch ex As Exception
                    End Try

                    Try
                        adapter_info = adapter_info & "DHCP enabled:" & vbTab & vbTab & vbTab & mc_instance("DHCPEnabled").ToString() & vbNewLine
                    Catch ex As Exception
                    End Try

                    Try
                        adapter_info = adapter_info & "DHCP Lease Expires:" & vbTab & vbTab & mc_instance("DHCPLeaseExpires").ToString() & vbNewLine
                    Catch ex As Exception
                    End Try

                    Try
                        adapter_info = adapter_info & "DHCP Lease Obtained:" & vbTab & vbTab & mc_instance("DHCPLeaseObtained").ToString() & vbNewLine
                    Catch ex As Exception
                    End Try

                    Try
                        ' The label says DHCP Domain, but the value read is the DNSDomain
                        ' property.
                        adapter_info = adapter_info & "DHCP Domain:" & vbTab & vbTab & vbTab & mc_instance("DNSDomain").ToString() & vbNewLine
                    Catch ex As Exception
                    End Try

                    Try
                        adapter_info = adapter_info & "DHCP-Server:" & vbTab & vbTab & vbTab & mc_instance("DHCPServer").ToString() & vbNewLine
                    Catch ex As Exception
                    End Try

                    Try
                        ' Suffixes are listed in search order, separated by " / ".
                        adapter_info = adapter_info & "DNS Dom. Suffix Search order:" & vbTab & vbTab & Join(mc_instance("DNSDomainSuffixSearchOrder"), " / ").ToString & vbNewLine
                    Catch ex As Exception
                    End Try

                    Try
                        adapter_info = adapter_info & "DNS Host Name:" & vbTab & vbTab & vbTab & mc_instance("DNSHostName").ToString() & vbNewLine
                    Catch ex As Exception
                    End Try

                    Try
                        adapter_info = adapter_info & "DNS Server Search order:" & vbTab & vbTab & Join(mc_instance("DNSServerSearchOrder"), " / ").ToString & vbNewLine
                    Catch ex As Exception
                    End Try

                    Try
                        adapter_info = adapter_info & "DNS Registration enabled:" & vbTab & vbTab & mc_instance("DomainDNSRegistrationEnabled").ToString() & vbNewLine
                    Catch ex As Exception
                    End Try

                    Try
                        adapter_info = adapter_info & "Forward Buffer Memory:" & vbTab & vbTab & mc_instance("ForwardBufferMemory").ToString() & vbNewLine
                    Catch ex As Exception
                    End Try

                    Try
                        adapter_info = adapter_info & "Full DNS Registration enabled:" & vbTab & mc_instance("FullDNSRegistrationEnabled").ToString() & vbNewLine
                    Catch ex As Exception
                    End Try


                    ' Blank line that closes the general block before the gateway metric.
                    adapter_info = adapter_info & vbNewLine

                    Try
                        ' GatewayCostMetric holds numbers, not strings, so it goes through
                        ' IEnumerable and Cast(Of Object) and lets String.Join format each element
                        ' with ToString. For example, {10, 256} gives "10 / 256". A Nothing value
                        ' makes the cast chain throw, and the line is skipped.
                        adapter_info = adapter_info & "Gateway Cost Metric:" & vbTab & vbTab & String.Join(" / ", CType(mc_instance("GatewayCostMetric"), IEnumerable).Cast(Of Object)) & vbNewLine
                    Catch ex As Exception
                    End Try

                    adapter_info = adapter_info & vbNewLine

                    Try
                        ' IP addresses are listed in the order WMI returns them, joined with " /
                        ' ".
                        adapter_info = adapter_info & "IP-Address:" & vbTab & vbTab & vbTab & Join(mc_instance("IPAddress"), " / ").ToString & vbNewLine
                    Catch ex As Exception
                    End Try

                    Try
                        ' A single scalar value, unlike the array-valued gateway and address lines
                        ' around it.
                        adapter_info = adapter_info & "IP Connection Metric:" & vbTab & vbTab & mc_instance("IPConnectionMetric").ToString() & vbNewLine
                    Catch ex As Exception

                    End Try

                    Try
                        ' DefaultIPGateway is read a second time, here with " / " as the
                        ' separator, so gateways appear twice in the report with different
                        ' separators.
                        adapter_info = adapter_info & "IP Gateway (Default):" & vbTab & vbTab & Join(mc_instance("DefaultIPGateway"), " / ").ToString & vbNewLine
                    Catch ex As Exception
                    End Try

                    Try
                        ' Subnets are listed in the same " / " form as the addresses above, so the
                        ' two lines read side by side by position.
                        adapter_info = adapter_info & "IP Subnet:" & vbTab & vbTab & vbTab & Join(mc_instance("IPSubnet"), " / ").ToString & vbNewLine
                    Catch ex As Exception
                    End Try

                    Try
                        adapter_info = adapter_info & "IGMP-Level:" & vbTab & vbTab & vbTab & mc_instance("IGMPLevel").ToString() & vbNewLine
                    Catch ex As Exception
                    End Try

                    Try
                        adapter_info = adapter_info & "IP Filter Security Enabled:" & vbTab & vbTab & mc_instance("IPFilterSecurityEnabled").ToString() & vbNewLine
                    Catch ex As Exception
                    End Try

                    Try
                        adapter_info = adapter_info & "IP Port Security Enabled:" & vbTab & vbTab & mc_instance("IPPortSecurityEnabled").ToString() & vbNewLine
                    Catch ex As Exception
                    End Try

                    Try
                        ' The three IPSec lists use ", " as their separator, unlike the " / " used
                        ' for addresses and servers.
                        adapter_info = adapter_info & "IPSec Permit IP Protocols:" & vbTab & vbTab & Join(mc_instance("IPSecPermitIPProtocols"), ", ").ToString & vbNewLine
                    Catch ex As Exception
                    End Try

                    Try
                        adapter_info = adapter_info & "IPSec Permit TCP Ports:" & vbTab & vbTab & Join(mc_instance("IPSecPermitTCPPorts"), ", ").ToString & vbNewLine
                    Catch ex As Exception
                    End Try

                    Try
                        adapter_info = adapter_info & "IPSec Permit UDP Ports:" & vbTab & vbTab & Join(mc_instance("IPSecPermitUDPPorts"), ", ").ToString & vbNewLine
                    Catch ex As Exception
                    End Try

                    Try
                        adapter_info = adapter_info & "IP Use Zero Broadcast:" & vbTab & vbTab & mc_instance("IPUseZeroBroadcast").ToString() & vbNewLine
                    Catch ex As Exception
                    End Try

                    Try
                        ' Each IPX property gets its own Try. Where a value is Nothing, only that
                        ' IPX line is omitted and the rest still print.
                        adapter_info = adapter_info & "IPX Address:" & vbTab & vbTab & vbTab & mc_instance("IPXAddress").ToString() & vbNewLine
                    Catch ex As Exception
                    End Try

                    Try
                        adapter_info = adapter_info & "IPX Enabled:" & vbTab & vbTab & vbTab & mc_instance("IPXEnabled").ToString() & vbNewLine
                    Catch ex As Exception
                    End Try

                    Try
                        adapter_info = adapter_info & "IPX Frame Type:" & vbTab & vbTab & vbTab & mc_instance("IPXFrameType").ToString() & vbNewLine
                    Catch ex As Exception
                    End Try

                    Try
                        adapter_info = adapter_info & "IPX Media Type:" & vbTab & vbTab & vbTab & mc_instance("IPXMediaType").ToString() & vbNewLine
                    Catch ex As Exception
                    End Try

                    Try
                        adapter_info = adapter_info & "IPX Network Number:" & vbTab & vbTab & vbTab & mc_instance("IPXNetworkNumber").ToString() & vbNewLine
                    Catch ex As Exception
                    End Try

                    Try
                        adapter_info = adapter_info & "IPX Virtual Net Number:" & vbTab & vbTab & vbTab & mc_instance("IPXVirtualNetNumber").ToString() & vbNewLine
                    Catch ex As Exception
                    End Try

                    ' Blank line ending the IP/IPX group before the keep-alive settings.
                    adapter_info = adapter_info & vbNewLine

                    Try
                        adapter_info = adapter_info & "Keep Alive Interval:" & vbTab & vbTab & vbTab & mc_instance("KeepAliveInterval").ToString() & vbNewLine
                    Catch ex As Exception
                    End Try

                    Try
                        adapter_info = adapter_info & "Keep Alive Time:" & vbTab & vbTab & vbTab & mc_instance("KeepAliveTime").ToString() & vbNewLine
                    Catch ex As Exception
                    End Try

                    adapter_info = adapter_info & vbNewLine

                    Try
                        ' The extra tabs after the short label keep its value aligned with the
                        ' longer labels above.
                        adapter_info = adapter_info & "MTU:" & vbTab & vbTab & vbTab & vbTab & vbTab & mc_instance("MTU").ToString() & vbNewLine
                    Catch ex As Exception
                    End Try

                    ' MTU and Setting ID each stand in their own group between blank lines.
                    adapter_info = adapter_info & vbNewLine

                    Try
                        adapter_info = adapter_info & "Setting ID:" & vbTab & vbTab & vbTab & mc_instance("SettingID").ToString() & vbNewLine
                    Catch ex As Exception
                    End Try

                    adapter_info = adapter_info & vbNewLine

                    Try
                        adapter_info = adapter_info & "TCPIP Netbios Options:" & vbTab & vbTab & mc_instance("TcpipNetbiosOptions").ToString() & vbNewLine
                    Catch ex As Exception
                    End Try

                    Try
                        ' The next four labels have no tab before the value, so their values
                        ' follow the colon directly.
                        adapter_info = adapter_info & "TCP max. Connect Retransmissions:" & mc_instance("TcpMaxConnectRetransmissions").ToString() & vbNewLine
                    Catch ex As Exception
                    End Try

                    Try
                        adapter_info = adapter_info & "TCP max. Data Retransmissions:" & mc_instance("TcpMaxDataRetransmissions").ToString() & vbNewLine
                    Catch ex As Exception
                    End Try

                    Try
                        adapter_info = adapter_info & "TCP Number of Connections:" & mc_instance("TcpNumConnections").ToString() & vbNewLine
                    Catch ex As Exception
                    End Try

                    Try
                        adapter_info = adapter_info & "TCP Use RFC1122 Urgent Pointer:" & mc_instance("TcpUseRFC1122UrgentPointer").ToString() & vbNewLine
                    Catch ex As Exception
                    End Try

                    Try
                        adapter_info = adapter_info & "TCP Window Size:" & vbTab & vbTab & mc_instance("TcpWindowSize").ToString() & vbNewLine
                    Catch ex As Exception
                    End Try

                    ' Blank line ending the TCP group before the WINS settings.
                    adapter_info = adapter_info & vbNewLine

                    Try
                        adapter_info = adapter_info & "WINS Enable LMHosts Lookup:" & vbTab & mc_instance("WINSEnableLMHostsLookup").ToString() & vbNewLine
                    Catch ex As Exception
                    End Try

                    Try
                        adapter_info = adapter_info & "WINS Host Lookup File:" & vbTab & vbTab & mc_instance("WINSHostLookupFile").ToString() & vbNewLine
                    Catch ex As Exception
                    End Try

                    Try
                        ' Primary and secondary WINS server values go through Join like the other
                        ' array properties. If that fails, the line is dropped without affecting
                        ' the rest.
                        adapter_info = adapter_info & "WINS Primary Server:" & vbTab & vbTab & Join(mc_instance("WINSPrimaryServer"), " / ").ToString & vbNewLine
                    Catch ex As Exception
                    End Try

                    Try
                        adapter_info = adapter_info & "WINS Secondary Server:" & vbTab & vbTab & Join(mc_instance("WINSSecondaryServer"), " / ").ToString & vbNewLine
                    Catch ex As Exception
                    End Try

                    Try
                        adapter_info = adapter_info & "WINS Scope ID:" & vbTab & mc_instance("WINSScopeID").ToString() & vbNewLine
                    Catch ex As Exception
                    End Try

                    ' Blank line before the final Service Name line of the block.
                    adapter_info = adapter_info & vbNewLine

                    Try
                        adapter_info = adapter_info & "Service Name:" & vbTab & vbTab & vbTab & mc_instance("ServiceName").ToString() & vbNewLine
                    Catch ex As Exception
                    End Try

                    ' The rule line plus the three line breaks after it separate blocks when more
                    ' than one adapter matches.
                    adapter_info = adapter_info & "_______________________________________________________________________________"
                    adapter_info = adapter_info & vbNewLine
                    adapter_info = adapter_info & vbNewLine & vbNewLine

                End If
            End If
        Next

        ' Returns the text for every matching adapter joined together, or an empty string when no
        ' IP-enabled adapter's trimmed caption equals Adapter.
        Return adapter_info

    End Function

#End Region

End Class
