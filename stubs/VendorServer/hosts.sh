#!/usr/bin/env bash
# Stand-in setting: maps every host name the program calls (grep of 002_NortaNia/src for http(s)://)
# to this machine, where VendorServer answers on port 80. The https ones (partner shop, partner
# site, translated help) then fail on the closed port 443, as the code handles it. Idempotent.
for h in service.example lizenzpruefung.example options-portal.example www.options-portal.example \
         ohlc-data.example zeitserver.example www.vendor-site.example www.vendor.example \
         downloads.vendor-host.example downloads.example tools.example optionshilfe.example \
         docs.example translated.docs.example www.partner-shop.example www.partner.example; do
    grep -qx "127.0.0.1 $h" /etc/hosts || echo "127.0.0.1 $h" >> /etc/hosts
done
