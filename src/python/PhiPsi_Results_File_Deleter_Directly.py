# Deletes, in the folder it runs in, the PhiPsi result files that the GUI reads: names ending in
# .disn_N, .strn_N, .ennd_N, .ennh_N, .ennj_N, .crax_N or .cray_N, where N is a step number.
# Runs under Python 2.7 and 3.
import os
import re

RESULT_FILE = re.compile(r"\.(disn|strn|ennd|ennh|ennj|crax|cray)_\d+$")

for name in os.listdir("."):
    if os.path.isfile(name) and RESULT_FILE.search(name):
        os.remove(name)
        print("Deleted " + name)
